' Computes payroll amounts for one employee and item: months of leave in a period, months worked
' for the proportional 13th salary, a calculation base, an incorporation amount compounded over
' service periods, and a commission complement prorated by days. The methods pass results through
' shared form fields rather than return values. They set Horas, Total and Base, then call Grava12
' or Grava16 to record, so those fields must hold the intended values at that call.
' ComplementoCargoComissao calls DT_INI_FIM_COMISSAO to trim Total and Horas before recording, and
' INCORPORACAO calls INCORP_RALNOBEX when Shared.Empresa is 15. TRABALHOU, the days worked, drives
' most prorating on a 30-day month.
Imports FolhaPagamento.Globais
Imports Business
Imports Business.[Shared]
Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

#Region "Calculo_Rescisao"

    ''' <summary>
    ''' Counts leave months between Dt1 and Dt2 into the shared RMA and returns it; a record without
    ''' a return date shows a message and exits with no result and RMA left at 0.
    ''' </summary>
    Function RescisaoBuscaAfastamento(ByVal funcionarioAtual As Funcionario, ByVal Dt1 As Date, ByVal Dt2 As Date)

        Try


            Dim Dt As Date
            Dim DtFim As Date
            RMA = 0

            Dim auto As Integer = 0
            ' Records starting after Dt2 are excluded here; those ending before Dt1 are skipped in
            ' the loop.
            Dim listAfastamentos = afastamentoList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo And x.Inicio <= Dt2).ToList()

            If listAfastamentos IsNot Nothing Then
                For Each afastamentoAtual As Business.Afastamento In listAfastamentos
                    If afastamentoAtual.Inicio < Dt1 Then
                        Dt = Dt1
                    Else
                        Dt = afastamentoAtual.Inicio
                    End If

                    If IsNothing(afastamentoAtual.Retorno) Then
                        MsgBox("Afastamento sem data de retorno. Cálculo rescisório não será efetuado.", vbInformation)
                        Exit Function
                    End If

                    If afastamentoAtual.Retorno < Dt1 Then Continue For

                    If IsNothing(afastamentoAtual.Retorno) = True OrElse (afastamentoAtual.Retorno < Dt2) = True Then
                        DtFim = afastamentoAtual.Retorno
                    Else
                        DtFim = Dt2
                    End If
                    ' Example: leave from the 10th of March to the 20th of June gives DateDiff 3,
                    ' minus 1 is 2; start day 10 is at most 15, giving 3; June ends 10 days after
                    ' the 20th, under 15, giving 4.
                    auto = auto + (DateDiff("M", Dt, DtFim) - 1)
                    Dim dia As Integer = Day(Dt)
                    If dia <= 15 Then auto = auto + 1
                    ' Day 0 of the next month is the last day of DtFim's month.
                    If DateDiff("d", DtFim, DateSerial(Year(DtFim), Month(DtFim) + 1, 0)) < 15 Then auto = auto + 1

                    Application.DoEvents()
                Next
                RMA = auto
            End If

            Return RMA
        Catch ex As Exception
            Throw
        End Try

    End Function
#End Region

#Region "CALCULO-RESCISAO"
    ''' <summary>
    ''' Counts months worked in the year up to dismissal, less leave months, into Horas and
    ''' HorasProp13, sets Total from the 13th base, and records through Grava12 only when Total is
    ''' nonzero.
    ''' </summary>
    Function RescisaoHoras13Salario(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)

        Try

            Dim Dt1, Dt2 As Date
            Dim mesesTrabalhados As Long
            Dim diaInicio, diaFim As String


            Horas = 0
            Total = 0

            ' Counting starts at admission for someone admitted in the processing year, otherwise
            ' on 1 January.
            If Year(funcionarioAtual.DataAdmissao) = Business.[Shared].Ano Then
                Dt1 = funcionarioAtual.DataAdmissao
            Else
                Dt1 = "01/01/" & Business.[Shared].Ano
            End If
            Dt2 = funcionarioAtual.DataDemissao

            mesesTrabalhados = DateDiff("M", Dt1, Dt2)

            ' The day is taken as the first two characters of the date's text, which assumes a
            ' day-first format.
            diaInicio = Mid(Dt1, 1, 2)
            diaFim = Mid(Dt2, 1, 2)

            mesesTrabalhados = mesesTrabalhados - 1
            ' Example: 1 January to 20 May gives DateDiff 4, minus 1 is 3; start day 1 is at most
            ' 16, giving 4; end day 20 is at least 15, giving 5.
            If diaInicio <= 16 Then mesesTrabalhados = mesesTrabalhados + 1

            If diaFim >= 15 Then mesesTrabalhados = mesesTrabalhados + 1


            ' After this call WMESAFAST is subtracted from the months worked, or taken alone as
            ' Horas when movimentacaoativaGlobal is set.
            CALCULA_MES_AFASTADO_13(WAFAST, WMESAFAST, funcionarioAtual, itemAtual)
            If movimentacaoativaGlobal = True Then
                Horas = WMESAFAST
            Else
                Horas = mesesTrabalhados - WMESAFAST
            End If

            'NO CASO DE PROFESSOR EVENTUAL, UTILIZAR O MAIOR NUMERO DE MESES TRABALHADOS DOS DOIS ANOS
            If CalculoRescisaoForm.RescisaoProfessorEventual = 1 Then
                Dim Meses As Integer
                ' Here the count becomes the number of entries VerificaQuantidadeMeses returns,
                ' plus one when VerificaCodTab finds a record.
                Meses = (New Business.CalculoBusiness).VerificaQuantidadeMeses(funcionarioAtual.Codigo).Count
                Horas = Meses
                Dim objCalculo2 As Business.Calculo = (New Business.CalculoBusiness).VerificaCodTab(funcionarioAtual.Codigo)
                If objCalculo2 IsNot Nothing Then
                    Horas = Horas + 1
                End If

            End If

            If CalculoRescisaoForm.BaseCalculo13.HasValue Then
                ' A twelfth of the base per month: a base of 2400 over 5 months gives 1000. With
                ' no base, Total stays 0 and nothing is recorded.
                Total = (CalculoRescisaoForm.BaseCalculo13 / 12) * Horas
            End If

            HorasProp13 = Horas


            If Total <> 0 Then
                Grava12(funcionarioAtual, itemAtual)
            End If

            Return HorasProp13
        Catch ex As Exception
            Throw
        End Try

        Return 0

    End Function

#End Region
    ''' <summary>
    ''' Builds Base from the item's base items in the monthly calculation; a formula in Parametro
    ''' replaces that sum, and monthly calculations are then grossed up to 30 days.
    ''' </summary>
    Function BASE_DE_CALCULOResc(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, Optional baseCalcList As List(Of BaseCalculo) = Nothing, Optional Ano As Integer? = Nothing, Optional Mes As Integer? = Nothing)
        'Em 18-06-2012: o mes e o ano sao opcionais para o calculo de implantacao de escala inicial
        'pois o mes e ano sao os mesmos do calculo mensal e o Parametro BASE_DE_CALCULOResc
        'e usada tambem para o calculo de inplantacao da escala inicial
        Base = 0
        BaseBP = 0
        Dim val As Decimal
        val = 0
        Dim formula As String
        If baseCalcList IsNot Nothing Then
            ' A supplied list replaces the shared baseCalculoList and stays in effect for later
            ' calls that pass none.
            baseCalculoList = baseCalcList

        End If
        Dim listBaseCalculo = baseCalculoList.Where(Function(x) x.Item = itemAtual.Codigo).ToList()

        For Each baseCalculoAtual As BaseCalculo In listBaseCalculo
            Dim calculoAtual As Calculo = (New CalculoBusiness).GetCalculoMensal(funcionarioAtual.Codigo, baseCalculoAtual.ItemBase, True, True, 0, 0, 0, Ano, Mes).FirstOrDefault

            If calculoAtual IsNot Nothing Then
                If baseCalculoAtual.Proporcional = 2 And TRABALHOU <> 0 Then
                    ' Proporcional 2 scales a partial month to 30 days: 1500 earned over 15 days
                    ' counts as 3000.
                    val = (calculoAtual.Valor * 30) / TRABALHOU
                Else
                    val = calculoAtual.Valor
                End If
                ' Base item codes under 500 add; codes of 500 and above subtract.
                If baseCalculoAtual.ItemBase < 500 Then
                    Base += val
                Else
                    Base -= val
                End If
            End If
            Application.DoEvents()
        Next

        formula = itemAtual.Parametro
        If formula = "" Then
        Else
            Dim FORMULMULT As String, vetor() As String
            ' res is Decimal, so table and item values keep their cents.
            Dim i As Integer, res As Decimal
            FORMULMULT = "S"
            ' Resetting Base discards the base-item sum whenever a formula exists.
            Base = 0
            vetor = Split(formula, "|")
            ' Tokens run left to right with no precedence, each using the token before it as
            ' operator; token 0 is never evaluated, so a formula starts with a separator. Example:
            ' "|fxsal|*|2" with a table value of 2000 gives 2000, then 4000.
            For i = 1 To UBound(vetor)
                Dim oper As String = ""
                Dim campo As String
                res = 0
                campo = LCase(vetor(i))
                If Trim(campo) = "+" Or Trim(campo) = "-" Or Trim(campo) = "*" Or Trim(campo) = "/" Then GoTo proximo
                oper = vetor(i - 1)
                If campo = "fxsalfuncaocomissao" Or campo = "fxsal" Or campo = "fxsalfuncaoini" Or campo = "fxsalreaj" Then
                    res = BuscaTabela(campo, funcionarioAtual, itemAtual)
                    If TipoCalc = "REC" And itemAtual.ValorIntegral = False And itemAtual.Lancamento <> "F" And itemAtual.Geral <> "V" Then
                        ' In a REC calculation a non-integral table value is prorated to days
                        ' worked and rounded to cents.
                        res = FormatNumber(res / 30 * TRABALHOU, 2)
                    End If
                ElseIf Strings.Left(campo, 5) = "valor" Then
                    ' The item code runs from the seventh character to just before the last, so
                    ' "valor(120)" reads item 120.
                    res = ValorItem(funcionarioAtual.Codigo, CType(Mid(campo, 7, Len(campo) - 7), Integer))
                ElseIf Strings.Left(campo, 5) = "horas" Then
                    res = HorasItem(funcionarioAtual.Codigo, CType(Mid(campo, 7, Len(campo) - 7), Integer))
                ElseIf IsNumeric(campo) Then
                    res = CDec(campo)
                End If
                ' A zero term is skipped with its operator, so multiplying by zero leaves Base
                ' unchanged.
                If res = 0 Then GoTo proximo
                If Trim(oper) = "+" Or Trim(oper) = "" Then
                    Base += res
                ElseIf Trim(oper) = "-" Then
                    Base -= res
                ElseIf Trim(oper) = "*" Then
                    Base *= res
                ElseIf Trim(oper) = "/" Then
                    Base /= res
                End If
proximo:    Next
        End If
        ' In the monthly calculation an integral item worked part of the month is grossed up to 30
        ' days, 1000 over 20 days becoming 1500, unless maternity or leave days fill the month.
        If TipoCalc = "" And TRABALHOU <> 30 And TRABALHOU <> 0 And Base > 0 And itemAtual.ValorIntegral = True Then
            If DiasMaternidade + TRABALHOU <> 30 And DiasAfast + TRABALHOU <> 30 And TRABALHOU + DiasProMaternidade <> 30 Then
                Base = FormatNumber(Base / TRABALHOU * 30, 2)
            End If
        End If
        Return Base
    End Function

    ''' <summary>
    ''' Records the item's reference value through Grava12 only for Lancamento F, Geral D, a
    ''' reference value above zero, and a function, found by the shared CodFuncao, whose Provimento
    ''' is not "3".
    ''' </summary>
    Sub INCORPORACAO(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim Funcao As Funcao

        BASE_DE_CALCULO(funcionarioAtual, itemAtual)

        Funcao = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault()
        If itemAtual.Lancamento = "F" And itemAtual.Geral = "D" Then
            If If(itemAtual.ValorReferencia, 0) > 0 Then

                If Funcao.Provimento <> "3" Then
                    Total = itemAtual.ValorReferencia
                    If [Shared].Empresa = 15 Then
                        Total = INCORP_RALNOBEX(Total, funcionarioAtual, Funcao)
                    End If
                    Grava12(funcionarioAtual, itemAtual)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Raises Valor by 5% per 3-year anniversary and 7% per 5-year anniversary that fall after a
    ''' fixed cutoff and before today, counted from admission moved back by prior service; returns 0
    ''' when Adicional is "N".
    ''' </summary>
    Function INCORP_RALNOBEX(ByVal Valor As Decimal, funcionarioAtual As Funcionario, funcaoAtual As Funcao) As Decimal
        Dim Data_Abertura, Data_Anual As Date
        Dim cinco, sete, cont1, cont2 As Integer
        Dim VALOR_INCORP As Decimal
        If funcaoAtual.Adicional = "N" Then
            Return 0
        End If
        Data_Abertura = "31/07/2004"
        cont1 = 0
        cont2 = 0
        Dim TempoAnteriorBusiness As TempoAnteriorBusiness = New TempoAnteriorBusiness
        Dim listTempoAnterior As List(Of TempoAnterior)
        listTempoAnterior = TempoAnteriorBusiness.List(funcionarioAtual.Codigo)
        For Each tempoAtual As TempoAnterior In listTempoAnterior
            cont1 = cont1 + IIf(tempoAtual.Mes IsNot Nothing, tempoAtual.Mes, 0)
            cont2 = cont2 + IIf(tempoAtual.Ano IsNot Nothing, tempoAtual.Ano, 0)
        Next
        If cont2 > 0 Or cont1 > 0 Then
            dia = Mid(funcionarioAtual.DataAdmissao, 1, 2)
            mes = Mid(funcionarioAtual.DataAdmissao, 4, 2)
            ano = Mid(funcionarioAtual.DataAdmissao, 7, 4)
            ' DateSerial normalizes out-of-range months, so subtracting many months rolls back
            ' into earlier years; dia, mes and ano are shared fields read by position from
            ' day-first date text.
            Data_Anual = DateSerial(ano - cont2, mes - cont1, dia)
        Else
            Data_Anual = funcionarioAtual.DataAdmissao
        End If
        dia = Mid(Data_Anual, 1, 2)
        mes = Mid(Data_Anual, 4, 2)
        ano = Mid(Data_Anual, 7, 4)
        QTD = 3
        ' Each loop steps anniversaries from the base date and stops at the first one on or after
        ' today.
        Do
            Data_Anual = DateSerial(ano + QTD, mes, dia)
            If Data_Anual > Data_Abertura And Data_Anual < Today() Then cinco = cinco + 1
            If Data_Anual >= Today() Then Exit Do
            QTD = QTD + 3
        Loop
        QTD = 5
        Do
            Data_Anual = DateSerial(ano + QTD, mes, dia)
            If Data_Anual > Data_Abertura And Data_Anual < Today() Then sete = sete + 1
            If Data_Anual >= Today() Then Exit Do
            QTD = QTD + 5
        Loop
        VALOR_INCORP = Valor
Proximo:
        ' Both rates compound on the running value, so order is irrelevant: 1000 with cinco 2 and
        ' sete 1 becomes 1000 × 1.05 × 1.05 × 1.07 = 1179.675.
        If cinco > 0 Then
            Valor = Valor + (Valor * 5 / 100)
            cinco = cinco - 1
        End If
        If sete > 0 Then
            Valor = Valor + (Valor * 7 / 100)
            sete = sete - 1
        End If
        If cinco Or sete > 0 Then GoTo Proximo
        Return Valor

    End Function

    ''' <summary>
    ''' Pays the gap between band E of the commission function and band A of the regular function,
    ''' prorated by days, and records it with Grava12; the D calculation instead reuses
    ''' lancamento13Atual and records with Grava16.
    ''' </summary>
    Sub ComplementoCargoComissao(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item)
        Dim DATA_INI As String
        If TipoCalc <> "D" Then
            ' No commission function, an empty one, a code of 4000 or above, or code 2024 pays
            ' nothing.
            If funcionarioAtual.FuncaoComissao Is Nothing OrElse funcionarioAtual.FuncaoComissao = "" OrElse funcionarioAtual.FuncaoComissao >= 4000 OrElse funcionarioAtual.FuncaoComissao = 2024 Then Exit Sub
        Else
            If funcionarioAtual.FuncaoComissao Is Nothing Then Exit Sub
            If funcionarioAtual.FuncaoComissao Is Nothing OrElse funcionarioAtual.FuncaoComissao = "" OrElse funcionarioAtual.FuncaoComissao >= 4000 OrElse funcionarioAtual.FuncaoComissao = 2024 Then Exit Sub
        End If

        If funcionarioAtual.InicioComissao IsNot Nothing Then
            DATA_INI = funcionarioAtual.InicioComissao
        Else
            DATA_INI = ""
        End If

        If TipoCalc <> "D" Then

            Dim faixaAtual As FaixaSalarial = faixaSalarialList.Where(Function(x) x.Funcao = funcionarioAtual.FuncaoComissao And x.Faixa = "E").FirstOrDefault()
            Dim faixaAtual1 As FaixaSalarial = faixaSalarialList.Where(Function(x) x.Funcao = funcionarioAtual.Funcao And x.Faixa = "A").FirstOrDefault()

            'NOVA REGRA
            'NÃO PAGAR O CARGO COMISSÃO INTEGRAL
            'SE DIFERENÇA ENTRE NORMAL E COMISSÃO FOR INFERIOR A 50% PAGAR À 50% DO CARGO COMISSÃO.

            If faixaAtual IsNot Nothing Then
                ' A gap under half the commission value pays half of it with Horas 50: 4000
                ' against 3000 leaves 1000, under 2000, so Total is 2000; 4000 against 1000 pays
                ' the 3000 gap with Horas 1.
                If faixaAtual.Valor - faixaAtual1.Valor < faixaAtual.Valor * 50 / 100 Then
                    Horas = 50
                    Total = faixaAtual.Valor * 50 / 100
                Else
                    Horas = 1
                    Total = faixaAtual.Valor - faixaAtual1.Valor
                End If

                If TRABALHOU <> 30 And itemAtual.ValorIntegral = False Then
                    Total = Total / 30 * TRABALHOU
                End If


                DT_INI_FIM_COMISSAO(funcionarioAtual)
                Grava12(funcionarioAtual, itemAtual)
            End If
        End If

        ' Total is not reset in this method, so this branch runs only when the shared Total is
        ' already zero on entry.
        If TipoCalc = "D" And Total = 0 Then
            If lancamento13Atual IsNot Nothing Then
                Total = lancamento13Atual.Valor
                Horas = lancamento13Atual.Horas

                If IsDate(DATA_INI) Then
                    If CInt(Mid(DATA_INI, 4, 2)) = Business.[Shared].Mes And CInt(Mid(DATA_INI, 7)) = Business.[Shared].Ano Then
                        ' A commission starting in the processing month pays 30 minus its start
                        ' day: starting on day 10, 3000 becomes 2000.
                        Total = Total / 30 * (30 - CInt(Mid(DATA_INI, 1, 2)))
                    End If
                End If
                Grava16(funcionarioAtual, itemAtual)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Scales Horas and Total to the days of the processing month the commission covers when it
    ''' starts or ends in that month; otherwise both are left unchanged.
    ''' </summary>
    Sub DT_INI_FIM_COMISSAO(ByVal funcionarioAtual As Funcionario)
        Dim X, Y As Boolean

        X = funcionarioAtual.InicioComissao IsNot Nothing AndAlso Month(funcionarioAtual.InicioComissao) = Business.[Shared].Mes AndAlso Year(funcionarioAtual.InicioComissao) = Business.[Shared].Ano
        Y = funcionarioAtual.FimComissao IsNot Nothing AndAlso Month(funcionarioAtual.FimComissao) = Business.[Shared].Mes AndAlso Year(funcionarioAtual.FimComissao) = Business.[Shared].Ano

        If X Or Y Then
            Dim Dia As Integer = 0
            If X Then
                ' Days covered are 30 minus the start day plus one, plus the end day, capped at
                ' 30; when both fall in the month, end day minus start day plus one. A start on
                ' day 10 gives 21, so 3000 over 30 days worked becomes 2100.
                Dia = 30 - Day(funcionarioAtual.InicioComissao) + 1
            End If
            If Y Then
                Dia = If(X, Day(funcionarioAtual.FimComissao) - Day(funcionarioAtual.InicioComissao) + 1, Dia + Day(funcionarioAtual.FimComissao))
            End If
            ' An end on day 31 with no start this month gives 31, held to 30.
            If Dia > 30 Then Dia = 30
            If Dia <> 30 Then
                ' Both values are divided by TRABALHOU and multiplied by the covered days; Horas
                ' also passes through Utils.TiraCasasDecimais.
                Horas = Utils.TiraCasasDecimais(Horas / TRABALHOU * Dia)
                Total = Total / TRABALHOU * Dia
            End If
        End If
    End Sub

End Class

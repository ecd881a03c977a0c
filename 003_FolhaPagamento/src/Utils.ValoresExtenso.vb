' Holds payroll helpers from the partial Utils class. They find the part of an amount above a
' contribution ceiling, pack computed bases and contributions into Valores or Valores13 records,
' and round values. They also count the dependents who count for income tax in the month held in
' Shared.Ano and Shared.Mes, sum the family allowance deduction from the monthly calculations, run
' a calculation through a CalculoForm, spell money amounts in Portuguese words, resize images and
' strip punctuation. Most methods stand alone. busca_dependente_qtd reads its flag fields through
' two private helpers, and NumeroToExtenso splits an amount into whole and cents parts and hands
' them to the recursive getInteger and getDecimal.
Imports FolhaPagamento.CalculoForm
Imports Business
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports EO.WebBrowser

Partial Public Class Utils

    ''' <summary>
    ''' Returns how far vlr exceeds a ceiling chosen from the firm and employee data, or 0 when it
    ''' does not exceed it. For example, vlr 8000 against a ceiling of 7500 gives 500.
    ''' </summary>
    Public Function AcimaTeto(ByVal vlr As Decimal, empresa As Business.Empresa, funcionarioAtual As Business.Funcionario) As Decimal
        Try
            ' With SMTAB_04 at zero, only the message is shown and vlr reaches the Return
            ' unchanged.
            If empresa.SMTAB_04 = 0 Then
                MsgBox("Atualize os valores da tabela da previdência social para cálculo acima do teto!", vbInformation)
            Else
                ' This branch applies when Teto_Fmss is set and differs from SMTAB_04, so the two
                ' ceilings are distinct and the employee's pension type picks one.
                If empresa.SMTAB_04 <> empresa.Teto_Fmss And empresa.Teto_Fmss <> 0 And Not IsNothing(empresa.Teto_Fmss) Then
                    ' Municipal employees are measured against SMTAB_04 and all others against
                    ' Teto_Fmss. For example, a non-municipal vlr of 6000 with Teto_Fmss 5000
                    ' gives 1000, and 4000 gives 0.
                    If funcionarioAtual.TipoPrevidencia = TipoPrevidencia.MUNICIPAL Then
                        If vlr > empresa.SMTAB_04 Then
                            vlr = vlr - empresa.SMTAB_04
                        Else
                            vlr = 0
                        End If
                    Else
                        If vlr > empresa.Teto_Fmss Then
                            vlr = vlr - empresa.Teto_Fmss
                        Else
                            vlr = 0
                        End If
                    End If
                Else
                    ' When Teto_Fmss is zero or equal to SMTAB_04, SMTAB_04 is the single ceiling
                    ' for every pension type.
                    If vlr > empresa.SMTAB_04 Then
                        vlr = vlr - empresa.SMTAB_04
                    Else
                        ' At or below the ceiling, an employee whose MultiploVinculoPREV is "Sim"
                        ' gets 0.1 instead of 0, so the result stays positive.
                        If funcionarioAtual.MultiploVinculoPREV = "Sim" Then
                            vlr = 0.1
                        Else
                            vlr = 0
                        End If
                    End If
                End If
            End If
            Return vlr
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Builds a Valores13 by copying the employee's identifying fields and storing each given
    ''' amount unchanged. No value is computed here.
    ''' </summary>
    Public Function AlimentaObjetoValores13(funcionarioAtual As Business.Funcionario, ByVal BaseFGTS As Decimal, ByVal FGTS As Decimal, ByVal BasePrevidencia As Decimal, ByVal ValorPatronal As Decimal, ByVal ValorFuncional As Decimal,
                                          ByVal ValorTaxaAdministrativa As Decimal, ByVal Deducao As Decimal, ByVal TaxaAtuarial As Decimal, ByVal BasePrevidenciaFunc As Decimal, ByVal SALFAM As Decimal, ByVal SALMAT As Decimal, ByVal BaseIR As Decimal, ByVal BasePrevComplementarFunc As Decimal, BaseprevComplementarPatro As Decimal, ByVal ValorPrevComplementarFunc As Decimal, ByVal ValorPrevComplementarPatro As Decimal) As Business.Valores13

        Try
            Dim _valores13 As New Business.Valores13
            ' Codigo, Digito, Secao and VinculoRAIS come from the employee object, so the record
            ' is keyed to that employee.
            _valores13.Funcionario = funcionarioAtual.Codigo
            _valores13.Digito = funcionarioAtual.Digito
            _valores13.Secao = funcionarioAtual.Secao
            _valores13.VinculoRais = funcionarioAtual.VinculoRAIS

            _valores13.BaseFGTS = BaseFGTS
            _valores13.FGTS = FGTS
            _valores13.BasePrevidencia = BasePrevidencia
            _valores13.ValorPatronal = ValorPatronal
            _valores13.ValorFuncional = ValorFuncional
            _valores13.ValorTaxaAdministrativa = ValorTaxaAdministrativa
            ' TipoPrevidencia is read from the employee, not passed in, so it always matches
            ' funcionarioAtual.
            _valores13.TipoPrevidencia = funcionarioAtual.TipoPrevidencia
            _valores13.Deducao = Deducao
            _valores13.TaxaAtuarial = TaxaAtuarial
            _valores13.BasePrevidenciaFunc = BasePrevidenciaFunc

            ' The SALFAM and SALMAT parameters are stored in the VrSalFam and VrSalMat properties.
            _valores13.VrSalFam = SALFAM
            _valores13.VrSalMat = SALMAT
            _valores13.BaseIR = BaseIR
            _valores13.BasePrevComplementarFunc = BasePrevComplementarFunc
            _valores13.BaseprevComplementarPatro = BaseprevComplementarPatro
            _valores13.ValorPrevComplementarFunc = ValorPrevComplementarFunc
            _valores13.ValorPrevComplementarPatro = ValorPrevComplementarPatro

            Return _valores13
        Catch ex As Exception
            ' On any failure a message is shown and Nothing is returned, so callers must check the
            ' result before using it.
            MsgBox("Erro ao alimentar objeto valores13!", vbCritical, "AlimentaObjetoValores13")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Shared counterpart of AlimentaObjetoValores13. It carries both the regular and the 13th
    ''' salary figures, the deduction, and the Rescisao text for one employee in a single Valores
    ''' record.
    ''' </summary>
    Public Shared Function AlimentaObjetoValores(funcionarioAtual As Business.Funcionario, ByVal BaseFGTS As Decimal, ByVal FGTS As Decimal, ByVal BasePrevidencia As Decimal, ByVal ValorPatronal As Decimal, ByVal ValorFuncional As Decimal,
                                          ByVal ValorTaxaAdministrativa As Decimal, ByVal BasePrevidencia13 As Decimal, ByVal ValorPatronal13 As Decimal, ByVal ValorFuncional13 As Decimal,
                                          ByVal ValorTaxaAdministrativa13 As Decimal, ByVal Deducao As Decimal, ByVal Rescisao As String, ByVal TaxaAtuarial As Decimal, ByVal taxaAtuarial13 As Decimal, ByVal BasePrevidenciaFunc As Decimal,
                                          ByVal BasePrevidenciaFunc13 As Decimal, ByVal SALFAM As Decimal, ByVal SALMAT As Decimal, ByVal BaseIR As Decimal, ByVal BasePrevComplementarFunc As Decimal, BaseprevComplementarPatro As Decimal, ByVal ValorPrevComplementarFunc As Decimal, ByVal ValorPrevComplementarPatro As Decimal) As Business.Valores

        Try
            Dim _valores As New Business.Valores
            _valores.Funcionario = funcionarioAtual.Codigo
            _valores.Digito = funcionarioAtual.Digito
            _valores.Secao = funcionarioAtual.Secao
            _valores.VinculoRAIS = funcionarioAtual.VinculoRAIS

            _valores.BaseFGTS = BaseFGTS
            _valores.FGTS = FGTS
            _valores.BasePrevidencia = BasePrevidencia
            _valores.ValorPatronal = ValorPatronal
            _valores.ValorFuncional = ValorFuncional
            _valores.ValorTaxaAdministrativa = ValorTaxaAdministrativa
            _valores.TipoPrevidencia = funcionarioAtual.TipoPrevidencia
            ' The 13th salary values sit beside the regular ones in the same record rather than in
            ' a separate Valores13.
            _valores.BasePrevidencia13 = BasePrevidencia13
            _valores.ValorPatronal13 = ValorPatronal13
            _valores.ValorFuncional13 = ValorFuncional13
            _valores.ValorTaxaAdministrativa13 = ValorTaxaAdministrativa13
            _valores.Deducao = Deducao
            ' Rescisao is kept as the caller's string, with no validation or conversion.
            _valores.Rescisao = Rescisao
            _valores.TaxaAtuarial = TaxaAtuarial
            _valores.TaxaAtuarial13 = taxaAtuarial13
            _valores.BasePrevidenciaFunc = BasePrevidenciaFunc
            _valores.BasePrevidenciaFunc13 = BasePrevidenciaFunc13
            _valores.VrSalFam = SALFAM
            _valores.VrSalMat = SALMAT
            _valores.BaseIR = BaseIR
            _valores.BasePrevComplementarFunc = BasePrevComplementarFunc
            _valores.BaseprevComplementarPatro = BaseprevComplementarPatro
            _valores.BaseprevComplementarPatro = BaseprevComplementarPatro
            _valores.ValorPrevComplementarFunc = ValorPrevComplementarFunc
            _valores.ValorPrevComplementarPatro = ValorPrevComplementarPatro


            Return _valores
        Catch ex As Exception
            ' On failure the caller receives Nothing after the message, as in
            ' AlimentaObjetoValores13.
            MsgBox("Erro ao alimentar objeto valores!", vbCritical, "AlimentaObjetoValores")
            Return Nothing
        End Try

    End Function

    Public Shared Function TiraCasasDecimais(ByVal valor As Decimal) As Decimal
        ' Rounds halves away from zero, so 2.345 becomes 2.35 and -2.345 becomes -2.35, where
        ' banker's rounding would give 2.34.
        Return Math.Round(valor, 2, MidpointRounding.AwayFromZero)
    End Function
    ''' <summary>
    ''' Declared without a return type, so the result is an Object.
    ''' </summary>
    Public Shared Function TiraCasasAposVirgula(ByVal Valor As Decimal)
        ' InStr turns the Decimal into text using the current culture and looks for a comma. Under
        ' a comma-decimal culture, 12.75 shows as "12,75" and the comma is at position 3.
        Dim onde As Integer = InStr(Valor, ",")
        If onde > 0 Then
            ' Mid keeps the text up to and including the comma ("12,"), and CDec parses that back,
            ' leaving 12. If no comma appears, the value is returned as it came in.
            Valor = CDec(Mid(Valor, 1, onde))
        End If
        TiraCasasAposVirgula = Valor
    End Function
    ''' <summary>
    ''' Counts the employee's dependents that qualify for income tax, with each age measured at the
    ''' end of the selected month. Only dependents whose ImpostoRenda flag is "S" or "P" are
    ''' examined, and the rules for each type code decide whether one counts.
    ''' </summary>
    Public Function busca_dependente_qtd(codigoFuncionario As Long, Optional codfirma As Integer? = 0) As Long
        ' Opções de Envio do IRRF	
        '1 - Conforme Mês de Pagamento da Folha, S - Até o Mês de Outubro, P - Até o mês de Maio, N - Não é Dependente

        busca_dependente_qtd = 0
        Dim qtdInterna As Long = 0
        Dim lista As List(Of Business.Dependente) = (New Business.DependenteBusiness).List(codigoFuncionario, codfirma)
        ' Day 0 of the following month is the last day of the selected month, leap years included.
        ' For Mes 12, month 13 rolls into the next year, so the result is 31 December of Ano.
        Dim dataFinalMesSelecionado = DateSerial([Shared].Ano, [Shared].Mes + 1, 0)
        For Each Dependente As Business.Dependente In lista
            Dim opcao As String = ""
            ' A null flag leaves opcao empty, so that dependent is skipped along with "N", "1" and
            ' any other value.
            If Not Dependente.ImpostoRenda Is Nothing Then opcao = Dependente.ImpostoRenda.ToString.Trim.ToUpper
            If opcao <> "S" AndAlso opcao <> "P" Then
                Continue For
            End If

            ' idade stays 0 without a birth date. The age-based branches below test HasValue
            ' themselves, so that 0 never counts a dependent.
            Dim idade As Integer = 0
            If Dependente.DataNascimento.HasValue Then
                Dim dataNascimentoReal = Dependente.DataNascimento.Value
                idade = (dataFinalMesSelecionado.Year - dataNascimentoReal.Year)
                ' Subtracts one year when the birthday falls after the month end. For example,
                ' someone born in September is 21, not 22, when the month ends in June and the
                ' years differ by 22.
                If dataNascimentoReal.Date > dataFinalMesSelecionado.AddYears(-idade) Then idade -= 1
            End If

            ' Codes 1, 2, 9 and 11 count whenever they pass the flag filter. Codes 12, 99, 5 and
            ' 8, and any code not listed, add nothing.
            Select Case Dependente.TipoDependente
                Case 1
                    'Dependente Cadastro Dependente Tipo Dependente = Cônjuge
                    '13) Esposa
                    qtdInterna += 1
                Case 2
                    'Dependente Cadastro Dependente Tipo Dependente = Filho
                    '14) Filho
                    qtdInterna += 1
                Case 3
                    'Dependente Cadastro Dependente Tipo Dependente = Filho Universitário
                    '14) Filho
                    If DependenteIncapacitado(Dependente.IncapacitadoTrabalho) Then
                        qtdInterna += 1
                    ElseIf Dependente.DataNascimento.HasValue Then
                        If idade <= 21 OrElse (idade <= 24 AndAlso DependenteEhEstudante(Dependente.Estudante)) Then
                            qtdInterna += 1
                        End If
                    End If
                Case 6
                    ' Filho(a) Inválido(a) de Qualquer Idade
                    '19) Filho Inválido
                    If DependenteIncapacitado(Dependente.IncapacitadoTrabalho) Then
                        qtdInterna += 1
                    ElseIf Dependente.DataNascimento.HasValue Then
                        If idade > 21 Then
                            qtdInterna += 1
                        End If
                    End If
                Case 4
                    'Tipo Dependente = Filha Universitária
                    '14) Filho
                    If DependenteIncapacitado(Dependente.IncapacitadoTrabalho) Then
                        qtdInterna += 1
                    ElseIf Dependente.DataNascimento.HasValue Then
                        If idade <= 24 AndAlso DependenteEhEstudante(Dependente.Estudante) Then
                            qtdInterna += 1
                        End If
                    End If
                Case 7
                    'Filho(a) Universitário(a) ou Técnico(a)
                    '20) Filho Universitário ou Técnico
                    If DependenteIncapacitado(Dependente.IncapacitadoTrabalho) Then
                        qtdInterna += 1
                    ElseIf Dependente.DataNascimento.HasValue Then
                        If idade <= 24 AndAlso DependenteEhEstudante(Dependente.Estudante) Then
                            qtdInterna += 1
                        End If
                    End If
                Case 9
                    'Filha(o) Inválida(o) de Qualquer Idade (SIMPLIFICADO)
                    'Tipo 21 = Filho Inválido S1520 - erro S-5002
                    qtdInterna += 1
                Case 10
                    'Pai, Mãe ou Avós <- SIMPLIFICADO
                    'Pai, Mãe ou Avós com Idade Superior a 21 Anos <- PERSONAL
                    'Tipo 02 = Pais, avós e bisavós S1520

                    If Dependente.DataNascimento.HasValue Then
                        If idade > 21 Then
                            qtdInterna += 1
                        End If
                    End If
                Case 11
                    qtdInterna += 1
                Case 12
                Case 99
                Case 5
                Case 8
            End Select
        Next

        ' The count comes from qtdInterna, which replaces the 0 assigned to the function name at
        ' the start.
        Return qtdInterna

    End Function
    ''' <summary>
    ''' Only "S", after trimming and upper-casing, means incapable. Nothing and every other value
    ''' give False.
    ''' </summary>
    Private Function DependenteIncapacitado(ByVal valor As Object) As Boolean
        If valor Is Nothing Then Return False
        Return valor.ToString.Trim.ToUpper = "S"
    End Function
    ''' <summary>
    ''' "T" or "U" mark a student, case-insensitively after trimming. Nothing and other values give
    ''' False.
    ''' </summary>
    Private Function DependenteEhEstudante(ByVal estudante As Object) As Boolean
        If estudante Is Nothing Then Return False
        Select Case estudante.ToString.Trim.ToUpper
            Case "T", "U" 'Estudante
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Sums the family allowance amounts to deduct, but only when the firm's
    ''' RPPSDeduzSalarioFamilia is "O" or "P". Otherwise it returns 0.
    ''' </summary>
    Public Shared Function Deducao_SalarioFamilia(ByVal firma As Business.Firma, ByVal itemList As List(Of Business.Item)) As Decimal
        Dim ValorRetornoFormatado As Decimal = 0.00
        If firma.RPPSDeduzSalarioFamilia = "O" Or firma.RPPSDeduzSalarioFamilia = "P" Then
            ' Item codes whose CodigoTabela is "08" select which calculation rows are summed.
            Dim listCodigoItens = (From x In itemList Where x.CodigoTabela = "08" Select x.Codigo).ToList
            ' The calculation list is fetched once with these fixed arguments and reused for every
            ' item code.
            Dim _calculoList As List(Of Business.Calculo) = (New Business.CalculoBusiness).GetCalculoMensal(Nothing, Nothing, True, False, 0, 0, 0, Nothing, Nothing)
            ValorRetornoFormatado = 0
            For Each itemCodigo In listCodigoItens
                ' Adds up Valor for rows matching the code. Codes with no matching rows add 0, and
                ' each code's total is added to the running result.
                Dim vr As Decimal? = (From x In _calculoList Where x.Item = itemCodigo Select x.Valor).Sum
                If vr.HasValue Then
                    ValorRetornoFormatado = ValorRetornoFormatado + vr.Value
                End If
            Next
        End If
        Return ValorRetornoFormatado
    End Function

    ''' <summary>
    ''' Runs the calculation screen's logic for one employee without the user clicking. It
    ''' optionally prepares the period table, fills the form's inputs and calls BtCalculoClick.
    ''' </summary>
    Public Sub calcular(Ano As Integer, mes As Integer, Chapa As Long, Optional Item As Integer? = Nothing, Optional apagar_tb As Boolean = False, Optional Incorpora As String = "", Optional IdTipoCalculo As Integer? = 10)
        ' The shared codigoFuncionarioGlobal is set to Chapa before the form runs, so code that
        ' reads it sees this employee.
        codigoFuncionarioGlobal = Chapa
        Dim cal As Object
        ' gera_tab runs for the year and month only when apagar_tb is False. Passing True skips
        ' that preparation.
        If apagar_tb = False Then
            cal = (New Business.CalculoBusiness).gera_tab(Ano, mes)
        End If
        Dim Janela1 As CalculoForm = New CalculoForm
        Janela1.funcionarioTextBox.Text = Chapa
        Janela1.Incorpora = Incorpora
        Janela1.tipoCalculoTextBox.Text = IdTipoCalculo 'vem da tela de rescisão/adiantamento/férias!
        ' gbtela and gbtela_aux are set just before BtCalculoClick and cleared right after, so the
        ' form sees these modes only during this call.
        Janela1.gbtela = "calcular"
        Janela1.gbtela_aux = "ccalculo"
        Janela1.BtCalculoClick()
        Janela1.gbtela_aux = ""
        Janela1.gbtela = ""

    End Sub

    ''' <summary>
    ''' Spells a money amount in Portuguese reais and centavos. The cents are worked out from the
    ''' fractional part and the whole part is passed to getInteger.
    ''' </summary>
    Public Shared Function NumeroToExtenso(ByVal number As Decimal) As String
        Try
            If number = 0 Then Return "Zero Reais"
            ' Cents are the fraction times 100, rounded to even. For example, 1234.56 gives 56
            ' cents, and 0.125 gives 12.5, which rounds to 12.
            Dim intDecPart As Integer = Convert.ToInt32(Math.Round((number - Int(number)) * 100, MidpointRounding.ToEven))
            number = Int(number)

            If intDecPart > 0 Then
                ' A whole part of exactly 1 uses the singular "Um Real". Any other nonzero whole
                ' part uses getInteger followed by "Reais".
                If number = 1 Then
                    Return "Um Real e " & getDecimal(intDecPart) & "centavos"
                ElseIf number = 0 Then
                    Return getDecimal(intDecPart) & "centavos"
                Else
                    ' For 1234.56 this gives "Mil, Duzentos e Trinta e Quatro Reais e " followed
                    ' by the words for 56 and "centavos".
                    Return (getInteger(number).TrimEnd() & " Reais e " & getDecimal(intDecPart) & "centavos")
                End If
            Else
                If number = 1 Then
                    Return "Um Real"
                Else
                    Return (getInteger(number).TrimEnd() & " Reais")
                End If
            End If
        Catch ex As Exception
            ' Any exception gives an empty string rather than reaching the caller.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Spells a whole number recursively. Each call names its highest group and recurses on the
    ''' remainder, and pieces for 1 to 99 end in a space that later text follows.
    ''' </summary>
    Public Shared Function getInteger(ByVal number As Decimal) As String

        Try
            number = Int(number)
            Select Case number
                Case Is < 0
                    ' A negative number is spelled as its absolute value with a leading "-".
                    Return "-" & getInteger(-number)
                Case 0
                    ' Zero gives an empty string, so a remainder of 0 adds nothing to the larger
                    ' numbers built below.
                    Return ""
                Case 1 To 19
                    ' Indexes the 19 words by number minus 1, so 7 picks "Sete ".
                    Return ({"Um", "Dois", "Três", "Quatro", "Cinco", "Seis", "Sete", "Oito", "Nove", "Dez", "Onze", "Doze", "Treze", "Quatorze", "Quinze", "Dezesseis", "Dezessete", "Dezoito", "Dezenove"}(Convert.ToInt32(number - 1))) & " "
                Case 20 To 99
                    Dim Tens As String() = {"Vinte", "Trinta", "Quarenta", "Cinquenta", "Sessenta", "Setenta", "Oitenta", "Noventa"}
                    ' Tens index from 20: 40 gives Tens(2) "Quarenta ", and 47 gives "Quarenta e "
                    ' followed by getInteger(7), "Sete ".
                    If (number Mod 10 = 0) Then
                        Return Tens(Convert.ToInt64(number \ 10 - 2)) & " "
                    Else
                        Return Tens(Convert.ToInt64(number \ 10 - 2)) & " e " & getInteger(number Mod 10)
                    End If
                Case 100
                    ' Exactly 100 is "Cem". From 101 to 199 the hundreds word is "Cento", so 150
                    ' gives "Cento e Cinquenta ".
                    Return "Cem "
                Case 101 To 999
                    Dim hundreds As String() = _
                    {"Cento", "Duzentos", "Trezentos", _
                    "Quatrocentos", "Quinhentos", "Seiscentos", "Setecentos", _
                    "Oitocentos", "Novecentos"}
                    If (number Mod 100 = 0) Then
                        Return hundreds(Convert.ToInt64(number \ 100 - 1)) & " "
                    Else
                        Return hundreds(Convert.ToInt64(number \ 100 - 1)) & _
                        " e " & getInteger(number Mod 100)
                    End If
                Case 1000 To 1999
                    ' A remainder of 100 or less is joined with " e " and a larger one with ", ".
                    ' For example, 1050 gives "Mil e Cinquenta " and 1250 gives "Mil, Duzentos e
                    ' Cinquenta ".
                    Select Case (number Mod 1000)
                        Case 0
                            Return "Mil"
                        Case Is <= 100
                            Return "Mil e " & getInteger(number Mod 1000)
                        Case Else
                            Return "Mil, " & getInteger(number Mod 1000)
                    End Select
                ' The thousands count is spelled recursively. For example, 25000 gives
                ' getInteger(25), "Vinte e Cinco ", followed by "Mil".
                Case 2000 To 999999
                    Select Case (number Mod 1000)
                        Case 0
                            Return getInteger(number \ 1000) & "Mil"
                        Case Is <= 100
                            Return getInteger(number \ 1000) & _
                            "Mil e " & getInteger(number Mod 1000)
                        Case Else
                            Return getInteger(number \ 1000) & _
                            "Mil, " & getInteger(number Mod 1000)
                    End Select

                ' Here the millions count is always 1, so getInteger prefixes "Um " to the
                ' singular "Milhão".
                Case 1000000 To 1999999
                    Select Case (number Mod 1000000)
                        Case 0
                            Return "Um Milhão"
                        Case Is <= 100
                            Return getInteger(number \ 1000000) & _
                            "Milhão e " & getInteger(number Mod 1000000)
                        Case Else
                            Return getInteger(number \ 1000000) & _
                            "Milhão, " & getInteger(number Mod 1000000)
                    End Select
                ' From 2 million the plural "Milhões" follows the recursively spelled millions
                ' count.
                Case 2000000 To 999999999
                    Select Case (number Mod 1000000)
                        Case 0
                            Return getInteger(number \ 1000000) & "Milhões"
                        Case Is <= 100
                            Return getInteger(number \ 1000000) & _
                            "Milhões e " & getInteger(number Mod 1000000)
                        Case Else
                            Return getInteger(number \ 1000000) & _
                            "Milhões, " & getInteger(number Mod 1000000)
                    End Select

                Case 1000000000 To 1999999999
                    Select Case (number Mod 1000000000)
                        Case 0
                            Return "Um Bilhão"
                        Case Is <= 100
                            Return getInteger(number \ 1000000000) & _
                            "Bilhão e " & getInteger(number Mod 1000000000)
                        Case Else
                            Return getInteger(number \ 1000000000) & _
                            "Bilhão, " & getInteger(number Mod 1000000000)
                    End Select
                ' From 2 billion upward the plural "Bilhões" follows the spelled billions count,
                ' with the remainder joined as above.
                Case Else
                    Select Case (number Mod 1000000000)
                        Case 0
                            Return getInteger(number \ 1000000000) & "Bilhões"
                        Case Is <= 100
                            Return getInteger(number \ 1000000000) & _
                            "Bilhões e " & getInteger(number Mod 1000000000)
                        Case Else
                            Return getInteger(number \ 1000000000) & _
                            "Bilhões, " & getInteger(number Mod 1000000000)
                    End Select


            End Select

        Catch e As Exception
            ' Any exception gives an empty string, and an enclosing call then includes that empty
            ' piece.
            Return ""
        End Try

    End Function

    ' FUNÇÃO GETDECIMAL
    Public Shared Function getDecimal(ByVal number As Byte) As String
        ' Handles cents from 0 to 99 the same way getInteger handles them. Any other value gives
        ' an empty string.
        Try
            Select Case number
                Case 0
                    Return ""
                Case 1 To 19
                    Return ({"Um", "Dois", "Três", "Quatro", "Cinco", "Seis", "Sete", "Oito", "Nove", "Dez", "Onze", "Doze", "Treze", "Quatorze", "Quinze", "Dezesseis", "Dezessete", "Dezoito", "Dezenove"}(Convert.ToInt32(number - 1))) & " "
                Case 20 To 99
                    Dim Tens As String() = {"Vinte", "Trinta", "Quarenta", "Cinquenta", "Sessenta", "Setenta", "Oitenta", "Noventa"}
                    If (number Mod 10 = 0) Then
                        Return Tens(Convert.ToInt64(number \ 10 - 2)) & " "
                    Else
                        ' The tens word joins the units word with " e ", and another space
                        ' follows, as in 56 giving "Cinquenta e Seis" followed by spaces.
                        Return Tens(Convert.ToInt64(number \ 10 - 2)) & _
                        " e " & getDecimal(number Mod 10) & " "
                    End If
                Case Else
                    Return ""
            End Select
        Catch e As Exception
            Return ""
        End Try
    End Function

    'Redimensionar imagem
    Public Function redimensionarImagem(imagem As Image, tamanho As Size) As Image
        ' Scales the image to fit inside tamanho while keeping its aspect ratio. The target may be
        ' smaller or larger than the image, so the result can shrink or enlarge it.
        Dim width As Integer = imagem.Width
        Dim height As Integer = imagem.Height
        Dim ratio As Single = 0
        Dim ratioWidth As Single = 0
        Dim ratioHeight As Single = 0

        ratioWidth = tamanho.Width / width
        ratioHeight = tamanho.Height / height

        ' The smaller ratio makes both sides fit. For example, 800x600 into 400x400 gives ratios
        ' 0.5 and 0.667, so 0.5 is used and the result is 400x300.
        If ratioHeight < ratioWidth Then
            ratio = ratioHeight
        Else
            ratio = ratioWidth
        End If

        ' The Single products are converted implicitly to Integer, rounding to the nearest whole
        ' pixel.
        Dim newWidth As Integer = width * ratio
        Dim newHeight As Integer = height * ratio

        Dim myBmp As New Bitmap(newWidth, newHeight)

        Dim myGraphics As Graphics = Graphics.FromImage(myBmp)
        myGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic

        myGraphics.DrawImage(imagem, 0, 0, newWidth, newHeight)
        ' Only the Graphics object is disposed here. The returned Bitmap belongs to the caller,
        ' who should dispose it.
        myGraphics.Dispose()

        Return myBmp
    End Function

    Public Shared Function ClearString(ByVal text As String) As String
        ' Each character in this set is removed, the space included. For example, "123.456.789-00"
        ' becomes "12345678900".
        Dim Stuffs As String = ".-,/_()[] "
        Dim substituto As String = ""
        For i As Integer = 0 To Stuffs.Count - 1
            text = text.Replace(Stuffs(i).ToString(), substituto)
        Next
        Return text
    End Function

End Class

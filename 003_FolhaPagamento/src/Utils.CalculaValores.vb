' Computes contribution bases and the amounts derived from them for each employee found in the
' stored calculation rows, then replaces that employee's stored row: a Valores13 row for
' TipoCalculo "D" and a Valores row otherwise. Each employee passes through three stages. First,
' every calculation item is sorted by its CodigoTabela, incidence flags and code into running
' sums. Next, ceilings and rates taken from firma and empresa turn those sums into the patronal,
' FGTS, administrative and actuarial amounts. Last, everything is rounded and written back by
' delete-then-insert. All sums are method-level locals reset at the top of each employee pass, and
' after the loop PrevidenciaVerifica decides the result unless a validation message, an early exit
' or an exception has already returned.
Imports Business
Imports System.Net.Mail
Imports System.Security.Cryptography

Partial Public Class Utils

    ''' <summary>
    ''' Returns False when gbtela is "calcular", when a required INSS patronal setting is missing,
    ''' when PrevidenciaVerifica fails, or when any exception is raised. Returns True at once when
    ''' funcionario has PensaoJudicial set. The funcionario argument only narrows which calculation
    ''' rows are loaded and is what PrevidenciaVerifica receives; each employee handled in the loop
    ''' is resolved again by name. funcionarioList is searched before FuncionarioBusiness. itemList
    ''' must hold every item code found in the loaded rows.
    ''' </summary>
    Public Shared Function CalculaValores(ByVal TipoCalculo As String, ByVal funcionario As Funcionario, ByVal gbtela As String, ByVal firma As Firma, ByVal funcionarioList As List(Of Funcionario), ByVal PatronalAdiantadoINSS As Boolean, ByVal PatronalAdiantadoRPPS As Boolean, ByVal mesesProporcional13 As Integer?, ByVal baseCalculoList As List(Of BaseCalculo), ByVal funcaolist As List(Of Funcao), ByVal empresa As Empresa, ByVal itemList As List(Of Item), ByVal IdTipoCalculo As Integer, Optional ByVal CalculoRescisaoForm As MarcacaoCalculoRescisorio = Nothing) As Boolean
        ' Every failure inside this block ends in the Catch, which returns False without a
        ' message. That includes an item code absent from itemList, an employee without
        ' DataAdmissao, or an exception from a business call. Rows already deleted and reinserted
        ' for earlier employees stay as written.
        Try

            ' When gbtela is "calcular" the method leaves before any setting is read or any stored
            ' row is touched.
            If gbtela = "calcular" Then Return False
            Dim vFGTS As Decimal
            ' vTaxa carries the ceiling selected by the RPPS rules below. It is used as an amount
            ' to subtract, as a cap and as the threshold for auxBaseINSSPATRONAL, and it starts at
            ' 0 here, before the employee loop.
            Dim vTaxa As Decimal
            vTaxa = 0.00
            ' Holds the total INSS patronal rate in percentage points. The INSS branch builds it
            ' from the category, RATAjustado and Ocorrencia.
            Dim reducaoRescisorio As Decimal
            Dim BPATRESP As Decimal
            ' Snapshots used by the recalculated 27/55 rows. They are set to 0 for each employee,
            ' so the first such row of an employee takes a fresh copy of the running base.
            Dim baseINSSRecalculo As Decimal
            Dim baseAuxINSSRecalculo As Decimal
            Dim baseFGTSRecalculo As Decimal

            Dim BINSSVERD As Decimal
            Dim BVEMPAPROV As Decimal
            Dim AuxINSSVERD As Decimal
            Dim BVERD As Decimal
            Dim BVPATROFGTS As Decimal
            Dim BVEMPMENOSDEZOITODIAS As Decimal
            Dim BVEMPAPOSDEZOITODIAS As Decimal
            Dim BVFGTS As Decimal
            Dim BVPATRONAL As Decimal
            Dim BVEMPINST_PRE As Decimal
            Dim BVSALFAMRET As Decimal
            Dim BVSALMATERRET As Decimal
            Dim BVADMINISTRATIVO As Decimal
            Dim AdministrativoRPPS As Decimal
            Dim BVNPATRONATUARIAL As Decimal
            Dim BVNDEFICITATUARIAL As Decimal
            Dim AtuarialPercentualValor As Decimal
            Dim InclusoFAU As Decimal
            Dim Executa As Boolean
            Dim taxaAmenizada As Decimal

            Dim AuxRPPSBaseApenasIncidente As String = ""
            Dim PatronalFirma As Decimal

            'carrega a opção de restituir o salário familia ou salário maternidade
            'do posto patronal dos valores recebidos
            Dim OpcaoRestituirSalarioFamiliaPatronalRPPs As String = " "
            Dim OpcaoRestituirSalarioMaternidadePatronalRPPs As String = " "
            Dim auxoptSalFamRestInss As String = ""
            ' optSINDICATOExtra holds firma's INSS adiantamento option. For INSS employees it
            ' plays the same "S"/"N" role that OpcaoPatronalAdiantamentoRPPS plays for RPPS
            ' employees, both in the MesFechamento13 subtractions and in the BVEMPINST_PRE
            ' decisions.
            Dim OpcaoPatronalAdiantamentoRPPS As String = firma.RPPSPatronalAdiantamento
            Dim optSINDICATOExtra As String = firma.INSSPatronalAdiantamento

            If Not firma.RPPSDeduzSalarioFamilia Is Nothing Then
                'se for vazio grava o valor em branco, para não ocorrer erro
                '"Specified cast is not valid."
                OpcaoRestituirSalarioFamiliaPatronalRPPs = firma.RPPSDeduzSalarioFamilia
            End If

            If Not firma.RPPSDeduzSalarioMaternidade Is Nothing Then
                OpcaoRestituirSalarioMaternidadePatronalRPPs = firma.RPPSDeduzSalarioMaternidade
            End If

            If Not firma.INSSDeduzSalarioFamilia Is Nothing Then
                auxoptSalFamRestInss = firma.INSSDeduzSalarioFamilia
            End If

            If Not firma.RPPSBaseApenasIncidente Is Nothing Then
                AuxRPPSBaseApenasIncidente = firma.RPPSBaseApenasIncidente
            End If

            ' An employee flagged with PensaoJudicial makes the whole call succeed without loading
            ' rows, writing values or running PrevidenciaVerifica.
            If funcionario.PensaoJudicial = True Then
                Return True
            End If
            Dim ano As String = Mid(funcionario.RegimeJuridico, 1, 2)
            Dim auxBaseINSSPATRONAL As Decimal = 0
            Dim FuncionalComp As Decimal = 0
            Dim PatronalComp As Decimal = 0

            Dim listCalculo As New List(Of Calculo)
            Dim listNomesFuncionario As List(Of String)
            Dim cmd As Boolean
            ' Codigo is used as a condition. A nonzero value passes that code as the filter to the
            ' query, while zero passes Nothing. TipoCalculo "D" loads GetCalculo13 rows and "REC"
            ' loads GetCalculoRescisorio rows. Any other value, including an empty string, loads
            ' GetCalculoMensal rows with the fixed arguments shown.
            If funcionario.Codigo Then
                If TipoCalculo = "D" Then
                    listCalculo = (New CalculoBusiness).GetCalculo13(funcionario.Codigo, Nothing)
                ElseIf TipoCalculo = "REC" Then
                    listCalculo = (New CalculoBusiness).GetCalculoRescisorio(funcionario.Codigo, Nothing)
                Else
                    If TipoCalculo <> "D" And TipoCalculo <> "REC" Then
                        listCalculo = (New CalculoBusiness).GetCalculoMensal(funcionario.Codigo, Nothing, True, True, 0, 0, 0, Nothing, Nothing)
                    End If

                End If
            Else
                If TipoCalculo = "D" Then
                    listCalculo = (New CalculoBusiness).GetCalculo13(Nothing, Nothing)
                ElseIf TipoCalculo = "REC" Then
                    listCalculo = (New CalculoBusiness).GetCalculoRescisorio(Nothing, Nothing)
                Else
                    If TipoCalculo <> "D" And TipoCalculo <> "REC" Then
                        listCalculo = (New CalculoBusiness).GetCalculoMensal(Nothing, Nothing, True, True, 0, 0, 0, Nothing, Nothing)
                    End If

                End If
            End If

            ' Employees are grouped by the Funcionario value of each Calculo row, and that same
            ' value is matched against Funcionario.Nome below. Two employees whose rows carry the
            ' same value are therefore processed as one, with their items summed together.
            listNomesFuncionario = (From x As Calculo In listCalculo Select NomeFuncionario = x.Funcionario).Distinct.ToList

            'para cada funcionário 
            For Each itemNomeFuncionario As String In listNomesFuncionario
                Dim auxFuncionario As Funcionario
                Dim auxfuncao As Integer
                Dim auxItem As Item
                ' These resets keep the previous employee's totals out of this one's bases. The
                ' sums written to Valores or Valores13 below start from zero here, except
                ' InclusoFAU, which is reset just before it is built.
                BINSSVERD = 0
                BVEMPAPROV = 0
                AuxINSSVERD = 0
                BPATRESP = 0
                BVPATROFGTS = 0
                BVEMPMENOSDEZOITODIAS = 0
                BVEMPAPOSDEZOITODIAS = 0
                BVSALFAMRET = 0
                BVSALMATERRET = 0
                BVPATRONAL = 0
                BVEMPINST_PRE = 0
                BVFGTS = 0
                BVADMINISTRATIVO = 0
                AdministrativoRPPS = 0
                BVNPATRONATUARIAL = 0
                BVNDEFICITATUARIAL = 0
                baseINSSRecalculo = 0
                baseAuxINSSRecalculo = 0
                baseFGTSRecalculo = 0
                auxBaseINSSPATRONAL = 0
                PatronalComp = 0
                FuncionalComp = 0
                ' The patronal rate starts from firma, where a positive RPPSPatronalValor wins
                ' over RPPSPorcentagemPatronal. It is set again for each employee so that a
                ' function-level override below affects only that employee.
                If firma.RPPSPatronalValor > 0 Then
                    PatronalFirma = firma.RPPSPatronalValor
                Else
                    PatronalFirma = firma.RPPSPorcentagemPatronal
                End If
                ' Matching by Nome takes the first employee in funcionarioList with that name;
                ' FuncionarioBusiness is queried only when none matches. If both give Nothing, the
                ' next line raises and the Catch returns False.
                auxFuncionario = (From x As Funcionario In funcionarioList
                                  Where x.Nome = itemNomeFuncionario).FirstOrDefault
                If auxFuncionario Is Nothing Then
                    auxFuncionario = (New FuncionarioBusiness).GetFuncionario(itemNomeFuncionario)
                End If
                ' auxfuncao takes FuncaoComissao when CalculaComissionada is set and CGFUNCAO
                ' otherwise. An employee with PensaoJudicial and no commission is not assigned a
                ' value here.
                If auxFuncionario.CalculaComissionada Then
                    auxfuncao = auxFuncionario.FuncaoComissao
                ElseIf Not auxFuncionario.PensaoJudicial Then
                    If Not auxFuncionario.CGFUNCAO Is Nothing Then
                        auxfuncao = auxFuncionario.CGFUNCAO
                    End If
                End If

                ' A function record with a nonzero PAtronal replaces the firma rate for this
                ' employee. For example, a firma rate of 14 and a function rate of 22 makes the
                ' percentage path below compute BINSSVERD * 22 / 100. A Nothing lookup keeps the
                ' firma rate.
                Dim FuncaoAux As Funcao = (New FuncaoBusiness).Get(auxfuncao)
                If Not FuncaoAux Is Nothing Then
                    If FuncaoAux.PAtronal <> 0 Then
                        'Valor recomp. RPPS = PAtronal
                        PatronalFirma = FuncaoAux.PAtronal
                    End If
                End If

                ' Only this employee's rows are taken from listCalculo. They are processed in the
                ' order the query returned them, which matters for the snapshots taken by
                ' recalculated 27/55 rows.
                Dim listCalculoFuncionario As List(Of Calculo)
                'filtra calculos deste funcionario em questao
                listCalculoFuncionario = (From x As Calculo In listCalculo
                                          Where x.Funcionario = itemNomeFuncionario Select x).ToList


                ' Each row is classified three separate times. It goes into the table-code sums
                ' (BVEMPMENOSDEZOITODIAS, BVEMPAPOSDEZOITODIAS, BVSALFAMRET, BVSALMATERRET), into
                ' the contribution bases by incidence flag, and into the FGTS base.
                For Each itemCalculoFuncionario As Calculo In listCalculoFuncionario
                    ' auxItem is the itemList entry for this row's item code. A code absent from
                    ' itemList leaves it Nothing; the first property read then raises, ending the
                    ' whole call with False.
                    Dim quantidadeItens As Integer
                    auxItem = (From x As Item In itemList
                               Where x.Codigo = itemCalculoFuncionario.Item).FirstOrDefault

                    ' Tables 11, 14, 15, 17, 90 and 91 always go to BVEMPMENOSDEZOITODIAS. Tables
                    ' 20, 23, 93, 94 and 96 join them only when IdTipoCalculo is 20, 21 or 22.
                    ' Outside those types, tables 20, 23, 93 and 94 fall to BVEMPAPOSDEZOITODIAS
                    ' in the ElseIf, and table 96 reaches no sum at all.
                    If auxItem.CodigoTabela = "11" Or auxItem.CodigoTabela = "14" Or auxItem.CodigoTabela = "15" Or auxItem.CodigoTabela = "17" Or auxItem.CodigoTabela = "90" Or auxItem.CodigoTabela = "91" Or ((auxItem.CodigoTabela = "20" Or auxItem.CodigoTabela = "23" Or auxItem.CodigoTabela = "94" Or auxItem.CodigoTabela = "93" Or auxItem.CodigoTabela = "96") And (IdTipoCalculo = 20 Or IdTipoCalculo = 21 Or IdTipoCalculo = 22)) Then

                        ' And binds tighter than Or, so the empty Then branch drops table 15 only
                        ' when PatronalAdiantadoINSS is set and table 17 only when
                        ' PatronalAdiantadoRPPS is set, in both cases only for TipoCalculo "D". A
                        ' dropped row adds nothing to BVEMPMENOSDEZOITODIAS but still feeds the
                        ' bases below.
                        If TipoCalculo = "D" And (PatronalAdiantadoINSS = True And auxItem.CodigoTabela = "15" Or PatronalAdiantadoRPPS = True And auxItem.CodigoTabela = "17") Then

                        Else

                            ' For company 61, item 66 is skipped with Continue For. That row then
                            ' also leaves the contribution and FGTS bases below untouched, not
                            ' only this sum.
                            If Business.[Shared].Empresa = 61 Then
                                If auxItem.Codigo = 66 Then
                                    Continue For
                                End If
                            End If

                            ' Table 96 is subtracted rather than added. Rows of 300 under table 11
                            ' and 50 under table 96 give BVEMPMENOSDEZOITODIAS of 250, which can
                            ' only happen when IdTipoCalculo is 20 to 22.
                            If auxItem.CodigoTabela = "96" Then
                                BVEMPMENOSDEZOITODIAS = BVEMPMENOSDEZOITODIAS - itemCalculoFuncionario.Valor
                            Else
                                BVEMPMENOSDEZOITODIAS = BVEMPMENOSDEZOITODIAS + itemCalculoFuncionario.Valor
                            End If
                        End If
                    ElseIf (auxItem.CodigoTabela = "20" Or auxItem.CodigoTabela = "23" Or auxItem.CodigoTabela = "93" Or auxItem.CodigoTabela = "94") And IdTipoCalculo <> 20 And IdTipoCalculo <> 21 And IdTipoCalculo <> 22 Then
                        BVEMPAPOSDEZOITODIAS = BVEMPAPOSDEZOITODIAS + itemCalculoFuncionario.Valor
                    ElseIf auxItem.CodigoTabela = "03" Or auxItem.CodigoTabela = "08" Or auxItem.CodigoTabela = "97" Then
                        'SALÁRIO FAMÍLIA
                        BVSALFAMRET = BVSALFAMRET + itemCalculoFuncionario.Valor
                    ElseIf auxItem.CodigoTabela = "24" Or auxItem.CodigoTabela = "40" Then
                        'SALÁRIO MATERN.
                        BVSALMATERRET = BVSALMATERRET + itemCalculoFuncionario.Valor
                    End If

                    ' quantidadeItens counts entries in the whole itemList, not in this employee's
                    ' rows. It counts tables 23 and 93 for INSS employees and tables 20 and 94 for
                    ' everyone else. A count of zero selects the incidence rules that follow; any
                    ' other count selects the rules in the Else branch.
                    If auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS Then
                        quantidadeItens = (From x As Item In itemList
                                           Where x.CodigoTabela = "23" Or x.CodigoTabela = "93").Count
                    Else
                        quantidadeItens = (From x As Item In itemList
                                           Where x.CodigoTabela = "20" Or x.CodigoTabela = "94").Count
                    End If

                    ' Rows under tables 11, 13 and 14 never enter BINSSVERD, AuxINSSVERD, BPATRESP
                    ' or BVEMPAPROV, whichever mode applies.
                    If auxItem.CodigoTabela <> "11" And auxItem.CodigoTabela <> "13" And auxItem.CodigoTabela <> "14" Then
                        If quantidadeItens = 0 Then

                            If auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS Then

                                ' In the INSS mode with no counted items, codes below 500 add and
                                ' codes from 500 up subtract, with table 18 left out of the
                                ' subtraction. BINSSVERD skips tables 24, 40 and 47, while
                                ' AuxINSSVERD and BPATRESP keep them. For example, 3000 from an
                                ' ordinary item plus 500 from a table 24 item give BINSSVERD 3000
                                ' and 3500 for each of the other two.
                                If auxItem.IncideINSS = "S" Then
                                    If auxItem.Codigo < 500 Then

                                        'dezembro deve diminuir, os itens 47, 40 e 24
                                        If auxItem.CodigoTabela <> "24" And auxItem.CodigoTabela <> "40" And auxItem.CodigoTabela <> "47" Then
                                            BINSSVERD = itemCalculoFuncionario.Valor + BINSSVERD
                                        End If

                                        AuxINSSVERD = itemCalculoFuncionario.Valor + AuxINSSVERD
                                        BPATRESP = BPATRESP + itemCalculoFuncionario.Valor
                                    Else
                                        'desconto
                                        If auxItem.CodigoTabela <> "18" Then
                                            If auxItem.CodigoTabela <> "24" And auxItem.CodigoTabela <> "40" And auxItem.CodigoTabela <> "47" Then
                                                BINSSVERD = BINSSVERD - itemCalculoFuncionario.Valor
                                            End If
                                            AuxINSSVERD = AuxINSSVERD - itemCalculoFuncionario.Valor
                                            BPATRESP = BPATRESP - itemCalculoFuncionario.Valor
                                        End If

                                    End If
                                End If
                            ElseIf auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS Then
                                'Regime Próprio
                                If auxItem.IncideRPPS = "S" Then
                                    ' RPPS rows follow the same add and subtract rule using
                                    ' IncideRPPS, but only tables 24 and 47 are kept out of
                                    ' BINSSVERD, so a table 40 row counts here. BPATRESP is not
                                    ' touched for RPPS employees in this mode. Any other
                                    ' TipoPrevidencia adds nothing in this mode.
                                    If auxItem.Codigo < 500 Then

                                        'dezembro deve deminuir os valoes do 47 e 24
                                        If auxItem.CodigoTabela <> "24" And auxItem.CodigoTabela <> "47" Then
                                            BINSSVERD = itemCalculoFuncionario.Valor + BINSSVERD
                                        End If
                                        AuxINSSVERD = itemCalculoFuncionario.Valor + AuxINSSVERD
                                    Else
                                        'desconto
                                        If auxItem.CodigoTabela <> "18" Then
                                            If auxItem.CodigoTabela <> "24" And auxItem.CodigoTabela <> "47" Then
                                                BINSSVERD = BINSSVERD - itemCalculoFuncionario.Valor
                                            End If
                                            AuxINSSVERD = AuxINSSVERD - itemCalculoFuncionario.Valor
                                        End If
                                    End If
                                End If

                            End If
                        Else

                            ' Table "4" is treated as "04" so that the 04/82/87 tests below match
                            ' it.
                            If auxItem.CodigoTabela = "4" Then
                                auxItem.CodigoTabela = "04"
                            End If

                            ' The condition reduces to this: the item is incident for the
                            ' employee's regime (IncideINSS for INSS, IncideRPPS for RPPS), and
                            ' either its table is not 04, 82 or 87 or TipoCalculo is "D". Tables
                            ' 04, 82 and 87 therefore join the bases only in "D" runs; otherwise
                            ' they reach BVEMPAPROV through the Else branch.
                            If (((auxItem.IncideINSS = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS) Or (auxItem.IncideRPPS = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS)) And auxItem.CodigoTabela <> "04" And auxItem.CodigoTabela <> "82" And auxItem.CodigoTabela <> "87") Or (((auxItem.IncideINSS = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS) Or (auxItem.IncideRPPS = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS)) And (auxItem.CodigoTabela = "04" Or auxItem.CodigoTabela = "82" Or auxItem.CodigoTabela = "87") And TipoCalculo = "D") Then

                                ' In this mode BINSSVERD skips tables 24 and 47 but keeps table 40
                                ' for both regimes, and BPATRESP follows each row for both
                                ' regimes. Subtractions from code 500 up also include table 18,
                                ' unlike the zero-count mode.
                                If auxItem.Codigo < 500 Then
                                    If auxItem.CodigoTabela <> "24" And auxItem.CodigoTabela <> "47" Then
                                        BINSSVERD = itemCalculoFuncionario.Valor + BINSSVERD
                                    End If
                                    AuxINSSVERD = itemCalculoFuncionario.Valor + AuxINSSVERD
                                    BPATRESP = BPATRESP + itemCalculoFuncionario.Valor
                                Else
                                    ' Recalculated 27/55 rows ignore their stored Valor;
                                    ' RecalcularValorBP supplies the amount to remove. While
                                    ' baseINSSRecalculo is 0, the row copies BINSSVERD and
                                    ' AuxINSSVERD into the snapshots. Each such row then subtracts
                                    ' from the snapshots and writes them back. For example,
                                    ' BINSSVERD 4000 and a recalculated 300 leave both the
                                    ' snapshot and BINSSVERD at 3700. BPATRESP is not reduced on
                                    ' this path.
                                    If (auxItem.CodigoTabela = "27" Or auxItem.CodigoTabela = "55") And auxItem.RecalcularBP Then
                                        'logica para recalculo
                                        'achar a base dos itens 27 e 55 e decrementar o valor recalculado
                                        Dim valor As Decimal = (New CalculoForm).RecalcularValorBP(auxFuncionario, auxItem.Codigo, auxItem, True)

                                        If baseINSSRecalculo = 0 Then
                                            baseINSSRecalculo = BINSSVERD
                                            baseAuxINSSRecalculo = AuxINSSVERD
                                        End If

                                        baseINSSRecalculo = baseINSSRecalculo - valor
                                        baseAuxINSSRecalculo = baseAuxINSSRecalculo - valor
                                        valor = 0

                                        BINSSVERD = baseINSSRecalculo
                                        AuxINSSVERD = baseAuxINSSRecalculo
                                    Else
                                        BINSSVERD = BINSSVERD - itemCalculoFuncionario.Valor
                                        AuxINSSVERD = AuxINSSVERD - itemCalculoFuncionario.Valor
                                        BPATRESP = BPATRESP - itemCalculoFuncionario.Valor
                                    End If
                                End If
                            Else
                                ' This is reached by incident rows that failed the test above,
                                ' which for both regimes means tables 04, 82 or 87 outside
                                ' TipoCalculo "D". Their values form BVEMPAPROV, added below code
                                ' 500 and subtracted from 500 up. A 1000 table 04 row in a monthly
                                ' run gives BVEMPAPROV 1000, which BVEMPINST_PRE later charges.
                                If (auxItem.IncideINSS = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS) Or ((auxItem.IncideRPPS = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS) And (auxItem.CodigoTabela = "04" Or auxItem.CodigoTabela = "82" Or auxItem.CodigoTabela = "87")) Then
                                    If auxItem.Codigo < 500 Then
                                        BVEMPAPROV = itemCalculoFuncionario.Valor + BVEMPAPROV
                                    Else
                                        BVEMPAPROV = BVEMPAPROV - itemCalculoFuncionario.Valor
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' FGTS is gathered apart from the contribution modes and from the 11/13/14
                    ' exclusion. The item must have IncideFGTS "S", and the employee needs a valid
                    ' DataFGTS and a VinculoRAIS; VinculoRAIS 30 counts only when
                    ' firma.RPPSRecolherFGTS is "S". Adding, subtracting and the 27/55 snapshot
                    ' rule work as for the INSS base, using baseFGTSRecalculo.
                    If auxItem.IncideFGTS = "S" And IsDate(auxFuncionario.DataFGTS) And auxFuncionario.VinculoRAIS.HasValue Then
                        If auxFuncionario.VinculoRAIS <> 30 Or (firma.RPPSRecolherFGTS = "S" And auxFuncionario.VinculoRAIS = 30) Then
                            If auxItem.Codigo < 500 Then
                                BVPATROFGTS = itemCalculoFuncionario.Valor + BVPATROFGTS
                            Else
                                If (auxItem.CodigoTabela = "27" Or auxItem.CodigoTabela = "55") And auxItem.RecalcularBP Then
                                    Dim valorFGTS As Decimal = (New CalculoForm).RecalcularValorBP(auxFuncionario, auxItem.Codigo, auxItem, True)
                                    If baseFGTSRecalculo = 0 Then
                                        baseFGTSRecalculo = BVPATROFGTS
                                    End If
                                    baseFGTSRecalculo = baseFGTSRecalculo - valorFGTS
                                    valorFGTS = 0
                                    BVPATROFGTS = baseFGTSRecalculo
                                Else
                                    BVPATROFGTS = BVPATROFGTS - itemCalculoFuncionario.Valor
                                End If
                            End If
                        End If
                    End If

                Next

                ' INSS code "2" discards BVEMPAPROV once all rows are read, so no BVEMPINST_PRE,
                ' AdministrativoRPPS or BVNDEFICITATUARIAL can be derived from it later.
                If auxFuncionario.INSS = "2" Then
                    'Não Contribui 
                    BVEMPAPROV = 0
                End If

                ' For "D" runs with the adiantado flag of the employee's own regime set, the
                ' amount DescontaAdiantamento returns is taken out of BINSSVERD. A zero or
                ' negative return is ignored.
                If ((PatronalAdiantadoRPPS = True And auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS) Or (PatronalAdiantadoINSS = True And auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS)) And TipoCalculo = "D" Then
                    Dim totalRefundidoSalarioMaternidade As Decimal = (New CalculoBusiness).DescontaAdiantamento(auxFuncionario, itemList)
                    If totalRefundidoSalarioMaternidade > 0 Then
                        BINSSVERD = BINSSVERD - totalRefundidoSalarioMaternidade
                    End If
                End If

                If listCalculoFuncionario.Count > 0 Then

                    Dim codigoFuncao As Integer?
                    ' codigoFuncao uses FuncaoComissao when CalculaComissionada is set or CGFUNCAO
                    ' is empty, and a Nothing CalculaComissionada counts as False. regimeFuncao
                    ' pads Regime to two digits, so 1 becomes "01", and it is read only in the
                    ' company 20 deduction rule.
                    If If(auxFuncionario.CalculaComissionada, False) Or Convert.ToString(auxFuncionario.CGFUNCAO) = "" Then
                        codigoFuncao = CInt(auxFuncionario.FuncaoComissao)
                    Else
                        codigoFuncao = CInt(auxFuncionario.CGFUNCAO)
                    End If

                    Dim regimeFuncao As String = ""
                    FuncaoAux = (New FuncaoBusiness).Get(codigoFuncao.Value)
                    If Not FuncaoAux Is Nothing Then
                        regimeFuncao = FuncaoAux.Regime.ToString.PadLeft(2, "0")
                    End If

                    Dim deficitAtuarial As String

                    ' INSS code "2" skips every charge rule and goes to the clearing Else further
                    ' down. All other codes are charged by regime: RPPS first, and any other
                    ' TipoPrevidencia through the INSS rules.
                    If auxFuncionario.INSS <> "2" Then

                        If auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS Then

                            ' With Patronal "N", no patronal amount is made and BINSSVERD is
                            ' cleared, but AuxINSSVERD is still trimmed by INSS code. Code "3"
                            ' keeps what exceeds vTaxa, "5" and "6" keep what exceeds twice vTaxa,
                            ' "1" keeps nothing and "0" is capped at vTaxa. With vTaxa 5000, an
                            ' AuxINSSVERD of 7000 becomes 2000, 0, 0 or 5000 respectively.
                            If Convert.ToString(auxFuncionario.Patronal) = "N" Then
                                BVPATRONAL = 0
                                BVEMPINST_PRE = 0
                                BINSSVERD = 0

                                If auxFuncionario.INSS = "3" Then
                                    ' With TetoFMSINSS on and a DataTetoFMSINSS set, employees
                                    ' admitted on or after that date use SMTAB_04 and earlier ones
                                    ' use TetoFMSS; with no date, SMTAB_04 is used. With
                                    ' TetoFMSINSS off, Teto_Fmss is used. A zero Teto_Fmss only
                                    ' shows a message: vTaxa keeps its current value and the
                                    ' calculation carries on.
                                    If (Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS = 1) Or empresa.TetoFMSINSS Then
                                        'NÃO ACIMA DO TETO
                                        If Not empresa.DataTetoFMSINSS Is Nothing And IsDate(empresa.DataTetoFMSINSS) Then
                                            ' DataAdmissao.Value raises when the employee has no
                                            ' admission date, which ends the whole call with
                                            ' False.
                                            If auxFuncionario.DataAdmissao.Value >= empresa.DataTetoFMSINSS.Value Then
                                                vTaxa = empresa.SMTAB_04
                                            Else
                                                vTaxa = empresa.TetoFMSS
                                            End If
                                        Else
                                            vTaxa = empresa.SMTAB_04
                                        End If

                                    Else
                                        'VALOR DA TAXA PATRONAL FIXO
                                        If empresa.Teto_Fmss = 0 Then
                                            MsgBox("Informe o valor do Teto para RPPS! Caso o valor seja igual ao teto do INSS, marque a opção correspondente.", vbInformation)
                                        Else
                                            vTaxa = empresa.Teto_Fmss
                                        End If
                                    End If

                                    If AuxINSSVERD > vTaxa Then
                                        AuxINSSVERD = AuxINSSVERD - vTaxa
                                    Else
                                        AuxINSSVERD = 0
                                    End If
                                ElseIf auxFuncionario.INSS = "5" Or auxFuncionario.INSS = "6" Then
                                    ' Code "6" takes the date-based path even when TetoFMSINSS is
                                    ' off. The inner test then fails and SMTAB_04 is used, so code
                                    ' "6" never reaches Teto_Fmss.
                                    If (Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS = 1) Or auxFuncionario.INSS = "6" Or empresa.TetoFMSINSS Then
                                        'NÃO ACIMA DO TETO
                                        If Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS Then
                                            If Not empresa.DataTetoFMSINSS Is Nothing And IsDate(empresa.DataTetoFMSINSS) Then
                                                If auxFuncionario.DataAdmissao.Value >= empresa.DataTetoFMSINSS.Value Then
                                                    vTaxa = empresa.SMTAB_04
                                                Else
                                                    vTaxa = empresa.TetoFMSS
                                                End If
                                            Else
                                                vTaxa = empresa.SMTAB_04
                                            End If
                                        Else
                                            vTaxa = empresa.SMTAB_04
                                        End If
                                    Else
                                        'VALOR DA TAXA PATRONAL FIXO
                                        If empresa.Teto_Fmss = 0 Then
                                            MsgBox("Informe o valor do Teto para RPPS! Caso o valor seja igual ao teto do INSS, marque a opção correspondente.", vbInformation)
                                        Else
                                            vTaxa = empresa.Teto_Fmss
                                        End If
                                    End If

                                    ' For codes "5" and "6" the ceiling counts twice: 12000 with
                                    ' vTaxa 5000 leaves 2000, while 9000 leaves 0.
                                    If AuxINSSVERD > vTaxa * 2 Then
                                        AuxINSSVERD = AuxINSSVERD - (vTaxa * 2)
                                    Else
                                        AuxINSSVERD = 0
                                    End If
                                ElseIf auxFuncionario.INSS = "1" Then
                                    AuxINSSVERD = 0
                                ElseIf auxFuncionario.INSS = "0" Then
                                    If Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS Then
                                        If Not empresa.DataTetoFMSINSS Is Nothing And IsDate(empresa.DataTetoFMSINSS) Then
                                            If auxFuncionario.DataAdmissao.Value >= empresa.DataTetoFMSINSS.Value Then
                                                vTaxa = empresa.SMTAB_04
                                            Else
                                                vTaxa = empresa.TetoFMSS
                                            End If
                                        Else
                                            vTaxa = empresa.SMTAB_04
                                        End If
                                    Else
                                        vTaxa = empresa.SMTAB_04
                                    End If

                                    If AuxINSSVERD > vTaxa Then
                                        AuxINSSVERD = vTaxa
                                    End If
                                End If
                            Else

                                ' With the RPPS adiantamento option "N", a "D" run with no
                                ' BVEMPMENOSDEZOITODIAS produces no patronal amounts and skips the
                                ' trimming below. Otherwise BINSSVERD, not AuxINSSVERD, is
                                ' trimmed. Codes "3", "5", "6" and "1" use the same ceiling rules
                                ' as the Patronal "N" branch, while code "0" has its own rule.
                                If OpcaoPatronalAdiantamentoRPPS = "N" And BVEMPMENOSDEZOITODIAS = 0 And TipoCalculo = "D" Then
                                    BVPATRONAL = 0
                                    BVEMPINST_PRE = 0
                                Else

                                    If auxFuncionario.INSS = "3" Then

                                        If (Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS = 1) Or empresa.TetoFMSINSS Then

                                            'NÃO ACIMA DO TETO
                                            If Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS Then
                                                If Not empresa.DataTetoFMSINSS Is Nothing And IsDate(empresa.DataTetoFMSINSS) Then
                                                    If auxFuncionario.DataAdmissao.Value >= empresa.DataTetoFMSINSS.Value Then
                                                        vTaxa = empresa.SMTAB_04
                                                    Else
                                                        vTaxa = empresa.TetoFMSS
                                                    End If
                                                Else
                                                    vTaxa = empresa.SMTAB_04
                                                End If
                                            Else
                                                vTaxa = empresa.SMTAB_04
                                            End If
                                        Else

                                            'VALOR DA TAXA PATRONAL FIXO
                                            If empresa.Teto_Fmss = 0 Then
                                                MsgBox("Informe o valor do Teto para RPPS! Caso o valor seja igual ao teto do INSS, marque a opção correspondente.", vbInformation)
                                            Else
                                                vTaxa = empresa.Teto_Fmss
                                            End If
                                        End If

                                        If BINSSVERD > vTaxa Then
                                            BINSSVERD = BINSSVERD - vTaxa
                                        Else
                                            BINSSVERD = 0
                                        End If

                                    ElseIf auxFuncionario.INSS = "5" Or auxFuncionario.INSS = "6" Then

                                        If (Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS = 1) Or auxFuncionario.INSS = "6" Or empresa.TetoFMSINSS Then

                                            'NÃO ACIMA DO TETO
                                            If Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS Then
                                                If Not empresa.DataTetoFMSINSS Is Nothing And IsDate(empresa.DataTetoFMSINSS) Then
                                                    If auxFuncionario.DataAdmissao.Value >= empresa.DataTetoFMSINSS.Value Then
                                                        vTaxa = empresa.SMTAB_04
                                                    Else
                                                        vTaxa = empresa.TetoFMSS
                                                    End If

                                                Else
                                                    vTaxa = empresa.SMTAB_04
                                                End If
                                            Else
                                                vTaxa = empresa.SMTAB_04
                                            End If

                                        Else
                                            'VALOR DA TAXA PATRONAL FIXO
                                            If empresa.Teto_Fmss = 0 Then
                                                MsgBox("Informe o valor do Teto para RPPS! Caso o valor seja igual ao teto do INSS, marque a opção correspondente.", vbInformation)
                                            Else
                                                vTaxa = empresa.Teto_Fmss
                                            End If

                                        End If

                                        'Base do posto patronal > (Teto RPPS *2)
                                        If BINSSVERD > (vTaxa * 2) Then
                                            BINSSVERD = BINSSVERD - (vTaxa * 2)
                                        Else
                                            BINSSVERD = 0
                                        End If

                                    ElseIf auxFuncionario.INSS = "1" Then

                                        BINSSVERD = 0

                                    ElseIf auxFuncionario.INSS = "0" Then
                                        ' For code "0" without TetoFMSINSS, vTaxa becomes TetoFMSS
                                        ' only when RPPSAcimaTeto is not "Sim" and TetoFMSS is
                                        ' positive; otherwise vTaxa keeps its current value. The
                                        ' cap further down applies only when vTaxa is above zero.
                                        If Not empresa.TetoFMSINSS Is Nothing And empresa.TetoFMSINSS Then
                                            If Not empresa.DataTetoFMSINSS Is Nothing And IsDate(empresa.DataTetoFMSINSS) Then
                                                If auxFuncionario.DataAdmissao.Value >= empresa.DataTetoFMSINSS.Value Then
                                                    vTaxa = empresa.SMTAB_04
                                                Else
                                                    vTaxa = empresa.TetoFMSS
                                                End If
                                            Else
                                                vTaxa = empresa.SMTAB_04
                                            End If
                                        Else
                                            If empresa.RPPSAcimaTeto <> "Sim" And empresa.TetoFMSS > 0 Then
                                                vTaxa = empresa.TetoFMSS
                                            End If
                                        End If

                                        ' auxBaseINSSPATRONAL must be taken before BINSSVERD is
                                        ' capped below, because with DiferencaComplementar it is
                                        ' the part above the ceiling: BINSSVERD 9000 and vTaxa
                                        ' 7000 give 2000. Without DiferencaComplementar the whole
                                        ' base is used. Either way it applies only to
                                        ' PrevidenciaComplementar 1, and only to employees
                                        ' admitted on or after DataComplementar when that is a
                                        ' date.
                                        If IsDate(firma.DataComplementar) Then
                                            If auxFuncionario.DataAdmissao >= firma.DataComplementar Then
                                                If firma.DiferencaComplementar And auxFuncionario.PrevidenciaComplementar = 1 Then
                                                    'calculo complementar para novo calculo do INSS
                                                    auxBaseINSSPATRONAL = BINSSVERD - vTaxa
                                                ElseIf auxFuncionario.PrevidenciaComplementar = 1 Then
                                                    auxBaseINSSPATRONAL = BINSSVERD
                                                End If
                                            End If
                                        Else
                                            If firma.DiferencaComplementar And auxFuncionario.PrevidenciaComplementar = 1 Then
                                                'calculo complementar para novo calculo do INSS
                                                auxBaseINSSPATRONAL = BINSSVERD - vTaxa
                                            ElseIf auxFuncionario.PrevidenciaComplementar = 1 Then
                                                auxBaseINSSPATRONAL = BINSSVERD
                                            End If
                                        End If

                                        ' Unless RPPSAcimaTeto is exactly "Sim", BINSSVERD and
                                        ' AuxINSSVERD are capped at vTaxa for employees whose
                                        ' Atividade is not 3. A zero vTaxa disables the cap. Only
                                        ' code "0" computes auxBaseINSSPATRONAL, so for other
                                        ' codes PatronalComp and FuncionalComp below stay 0.
                                        If empresa.RPPSAcimaTeto <> "Sim" Then
                                            If BINSSVERD > vTaxa And vTaxa > 0 And auxFuncionario.Atividade <> 3 Then
                                                BINSSVERD = vTaxa
                                            End If

                                            If AuxINSSVERD > vTaxa And vTaxa > 0 And auxFuncionario.Atividade <> 3 Then
                                                AuxINSSVERD = vTaxa
                                            End If
                                        End If
                                    End If

                                    ' Both complementary amounts are percentages of
                                    ' auxBaseINSSPATRONAL: a base of 2000 with
                                    ' PatronalComplementar 8.5 gives PatronalComp 170.
                                    If firma.PatronalComplementar > 0 And auxFuncionario.PrevidenciaComplementar = 1 Then
                                        PatronalComp = auxBaseINSSPATRONAL * firma.PatronalComplementar / 100
                                    End If

                                    If firma.FuncionalComplementar > 0 And auxFuncionario.PrevidenciaComplementar = 1 Then
                                        FuncionalComp = auxBaseINSSPATRONAL * firma.FuncionalComplementar / 100
                                    End If

                                    ' A zero patronal rate skips the patronal, BVEMPINST_PRE and
                                    ' MesFechamento13 logic for this employee. Otherwise the bases
                                    ' are capped again at TetoFMSS. This test trims the text and
                                    ' ignores case, and a Nothing RPPSAcimaTeto raises in Trim, so
                                    ' the Catch returns False.
                                    If PatronalFirma <> 0 Then
                                        Dim vValorTetoIntegraFMSS As Decimal = empresa.TetoFMSS
                                        If auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS Then
                                            If (String.Equals(CType(empresa.RPPSAcimaTeto, String).Trim.ToUpper, "SIM")) = False Then
                                                If auxFuncionario.Atividade <> 3 Then
                                                    If vValorTetoIntegraFMSS > 0 Then
                                                        If BINSSVERD > vValorTetoIntegraFMSS Then
                                                            BINSSVERD = vValorTetoIntegraFMSS
                                                        End If
                                                        If AuxINSSVERD > vValorTetoIntegraFMSS Then
                                                            AuxINSSVERD = vValorTetoIntegraFMSS
                                                        End If
                                                    End If
                                                End If
                                            End If

                                        End If

                                        ' A positive RPPSPatronalValor is used as the amount
                                        ' itself, ignoring the base; otherwise the rate applies,
                                        ' so BINSSVERD 5000 at 14 gives 700. The family and
                                        ' maternity sums from tables 03/08/97 and 24/40 are then
                                        ' subtracted when their RPPS option is "O" or "P". With 60
                                        ' in family sums, 700 becomes 640.
                                        If firma.RPPSPatronalValor > 0 Then
                                            BVPATRONAL = firma.RPPSPatronalValor
                                        Else
                                            BVPATRONAL = (BINSSVERD * PatronalFirma / 100)
                                        End If
                                        If auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS Then
                                            If firma.RPPSDeduzSalarioFamilia = "O" Or firma.RPPSDeduzSalarioFamilia = "P" Then
                                                BVPATRONAL = BVPATRONAL - BVSALFAMRET
                                            End If
                                        End If

                                        If auxFuncionario.TipoPrevidencia = TipoPrevidencia.RPPS Then
                                            If firma.RPPSDeduzSalarioMaternidade = "O" Or firma.RPPSDeduzSalarioMaternidade = "P" Then
                                                BVPATRONAL = BVPATRONAL - BVSALMATERRET
                                            End If
                                        End If
                                        ' BVEMPINST_PRE applies the same rate to BVEMPAPROV and
                                        ' stays 0 when BVEMPAPROV is not positive.
                                        If BVEMPAPROV > 0 Then
                                            BVEMPINST_PRE = (BVEMPAPROV * PatronalFirma) / 100
                                        End If

                                        ' When Mes equals firma.MesFechamento13, a "D" run with
                                        ' RPPS adiantamento "S" removes what is already stored.
                                        ' Valores.ValorPatronal13 is read first, and a Valores13
                                        ' row, if present, replaces it with ValorPatronal. A
                                        ' BVPATRONAL of 700 with 300 stored becomes 400. Both
                                        ' lists come from List(True) and are filtered in memory by
                                        ' employee code.
                                        If Business.[Shared].Mes = firma.MesFechamento13 And TipoCalculo = "D" And OpcaoPatronalAdiantamentoRPPS = "S" And BVPATRONAL > 0 Then

                                            Dim valorDescInss13 As Decimal = 0

                                            Dim bvValoresList As List(Of Valores) = (New ValoresBusiness).List(True)
                                            Dim bvValores As Valores = (From x In bvValoresList
                                                                        Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                            Dim bvValores13List As List(Of Valores13) = (New Valores13Business).List(True)
                                            Dim bvValores13 As Valores13 = (From x In bvValores13List
                                                                            Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                            If Not bvValores Is Nothing Then
                                                valorDescInss13 = bvValores.ValorPatronal13
                                            End If

                                            If Not bvValores13 Is Nothing Then
                                                valorDescInss13 = bvValores13.ValorPatronal
                                            End If

                                            If valorDescInss13 > 0 Then
                                                BVPATRONAL = BVPATRONAL - valorDescInss13
                                            End If
                                        Else
                                            ' A "REC" run subtracts the stored amount found the
                                            ' same way. A zero or negative stored amount leaves
                                            ' BVPATRONAL unchanged.
                                            If TipoCalculo = "REC" Then

                                                Dim valorJaRecolhido As Decimal = 0

                                                Dim bvValoresList As List(Of Valores) = (New ValoresBusiness).List(True)
                                                Dim bvValores As Valores = (From x In bvValoresList
                                                                            Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                                Dim bvValores13List As List(Of Valores13) = (New Valores13Business).List(True)
                                                Dim bvValores13 As Valores13 = (From x In bvValores13List
                                                                                Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                                If Not bvValores Is Nothing Then
                                                    valorJaRecolhido = bvValores.ValorPatronal13
                                                End If

                                                If Not bvValores13 Is Nothing Then
                                                    valorJaRecolhido = bvValores13.ValorPatronal
                                                End If

                                                If valorJaRecolhido > 0 Then
                                                    BVPATRONAL = BVPATRONAL - valorJaRecolhido
                                                End If

                                            End If

                                        End If
                                    End If
                                End If
                            End If

                        Else

                            ' Any TipoPrevidencia other than RPPS lands here. Nothing is charged
                            ' when INSSIsencaoPatronal is Nothing or "S", so BVPATRONAL and
                            ' BVEMPINST_PRE keep the zeros from the reset. Otherwise each check
                            ' below shows a message and returns False at once, skipping the
                            ' remaining employees and PrevidenciaVerifica.
                            If Not firma.INSSIsencaoPatronal Is Nothing AndAlso firma.INSSIsencaoPatronal <> "S" Then

                                If firma.INSSPorcentagemPatronal Is Nothing OrElse firma.INSSPorcentagemPatronal = 0 Then
                                    MsgBox("Informe a porcentagem patronal do INSS!", MsgBoxStyle.Information)
                                    Return False
                                End If

                                ' After the test above, only a negative percentage can still reach
                                ' this message, which adds the competence taken from Mes and Ano.
                                If IsNothing(firma.INSSPorcentagemPatronal) Or firma.INSSPorcentagemPatronal <= 0 Then
                                    MsgBox("Informe a porcentagem patronal do INSS! " & "Competência " & Business.[Shared].Mes & "/" & Business.[Shared].Ano & ".", MsgBoxStyle.Information)
                                    Return False
                                End If

                                If firma.AliquotaRAT Is Nothing OrElse firma.AliquotaRAT = 0 Then
                                    MsgBox("Informe a porcentagem da aliquota RAT!", MsgBoxStyle.Information)
                                    Return False
                                End If

                                ' From the competence written in the code onward, a zero or
                                ' missing RATAjustado stops the calculation when a patronal
                                ' percentage exists. Ano followed by Mes padded to two digits
                                ' forms a six-character string compared as text. This orders
                                ' correctly because both sides have the same length and layout.
                                If (firma.RATAjustado Is Nothing OrElse firma.RATAjustado = 0) And firma.INSSPorcentagemPatronal <> 0 And (Business.[Shared].Ano & Business.[Shared].Mes.ToString.PadLeft(2, "0")) >= "201001" Then
                                    MsgBox("Informe a porcentagem da alíquota FAP, conforme dispõe a lei 10.666/03!", MsgBoxStyle.Information)
                                    Return False
                                End If

                                ' Category 13 and the listed eSocial categories use a fixed 20.
                                ' Everyone else uses INSSPorcentagemPatronal plus RATAjustado,
                                ' with a missing RATAjustado counting as 0. Ocorrencia 4, 3 or 2
                                ' (with or without a leading zero) then adds 6, 9 or 12 points. A
                                ' percentage of 20 plus RATAjustado 1.5 plus 9 gives 30.5, so
                                ' BINSSVERD 4000 yields BVPATRONAL 1220.
                                If auxFuncionario.Categoria = "13" Or auxFuncionario.CategoriaEsocial = "701" Or auxFuncionario.CategoriaEsocial = "711" Or auxFuncionario.CategoriaEsocial = "712" Or auxFuncionario.CategoriaEsocial = "721" Or auxFuncionario.CategoriaEsocial = "722" Or auxFuncionario.CategoriaEsocial = "723" Or auxFuncionario.CategoriaEsocial = "731" Or auxFuncionario.CategoriaEsocial = "734" Or auxFuncionario.CategoriaEsocial = "738" Or auxFuncionario.CategoriaEsocial = "741" Or auxFuncionario.CategoriaEsocial = "751" Or auxFuncionario.CategoriaEsocial = "761" Or auxFuncionario.CategoriaEsocial = "771" Or auxFuncionario.CategoriaEsocial = "781" Then
                                    reducaoRescisorio = 20
                                Else
                                    taxaAmenizada = 0
                                    If Not firma.RATAjustado Is Nothing Then
                                        taxaAmenizada = firma.RATAjustado
                                    End If

                                    reducaoRescisorio = firma.INSSPorcentagemPatronal + taxaAmenizada
                                End If

                                If auxFuncionario.Ocorrencia = "4" Or auxFuncionario.Ocorrencia = "04" Then
                                    reducaoRescisorio = reducaoRescisorio + 6
                                ElseIf auxFuncionario.Ocorrencia = "3" Or auxFuncionario.Ocorrencia = "03" Then
                                    reducaoRescisorio = reducaoRescisorio + 9
                                ElseIf auxFuncionario.Ocorrencia = "2" Or auxFuncionario.Ocorrencia = "02" Then
                                    reducaoRescisorio = reducaoRescisorio + 12

                                End If

                                If Convert.ToString(auxFuncionario.Patronal) = "N" Then
                                    BVPATRONAL = 0
                                Else
                                    BVPATRONAL = (BINSSVERD * reducaoRescisorio / 100)
                                    If optSINDICATOExtra = "N" Then
                                        If BVEMPMENOSDEZOITODIAS = 0 And TipoCalculo = "D" Then
                                        ElseIf BVEMPAPOSDEZOITODIAS = 0 And TipoCalculo = "" Then
                                            BVEMPINST_PRE = 0
                                        End If
                                    Else
                                        BVPATRONAL = (BINSSVERD * reducaoRescisorio / 100)
                                    End If

                                End If

                                ' For company 20, regime "01" follows the INSS deduction
                                ' option and other regimes follow the RPPS options. The INSS
                                ' option takes off both the family and the maternity amounts;
                                ' each RPPS option takes off its own amount.
                                If Business.[Shared].Empresa = 20 Then
                                    If Mid(regimeFuncao, 1, 2) = "01" Or Mid(regimeFuncao, 1, 2) = "1" Then
                                        If firma.INSSDeduzSalarioFamilia = "P" Or firma.INSSDeduzSalarioFamilia = "O" Then
                                            BVPATRONAL = BVPATRONAL - BVSALFAMRET - BVSALMATERRET
                                        End If
                                    Else
                                        If firma.RPPSDeduzSalarioFamilia = "P" Or firma.RPPSDeduzSalarioFamilia = "O" Then
                                            BVPATRONAL = BVPATRONAL - BVSALFAMRET
                                        End If

                                        If firma.RPPSDeduzSalarioMaternidade = "P" Or firma.RPPSDeduzSalarioMaternidade = "O" Then
                                            BVPATRONAL = BVPATRONAL - BVSALMATERRET
                                        End If
                                    End If
                                Else
                                    ' Outside company 20, only the INSS family option counts, and
                                    ' "O" or "P" removes both the family and the maternity sums
                                    ' from BVPATRONAL.
                                    If firma.INSSDeduzSalarioFamilia = "P" Or firma.INSSDeduzSalarioFamilia = "O" Then
                                        BVPATRONAL = BVPATRONAL - BVSALFAMRET - BVSALMATERRET
                                    End If
                                End If

                                ' BVEMPINST_PRE applies the same total rate to BVEMPAPROV, so 1000
                                ' at 30.5 gives 305. With INSS adiantamento "N", an empty
                                ' TipoCalculo with no BVEMPAPOSDEZOITODIAS clears it. A "D" run
                                ' with no BVEMPMENOSDEZOITODIAS keeps it through the empty branch.
                                BVEMPINST_PRE = (BVEMPAPROV * reducaoRescisorio) / 100
                                If optSINDICATOExtra = "N" Then
                                    If BVEMPMENOSDEZOITODIAS = 0 And TipoCalculo = "D" Then
                                    ElseIf BVEMPAPOSDEZOITODIAS = 0 And TipoCalculo = "" Then
                                        BVEMPINST_PRE = 0
                                    End If
                                Else
                                    If BVEMPAPROV > 0 Then
                                        BVEMPINST_PRE = (BVEMPAPROV * reducaoRescisorio) / 100
                                    End If
                                End If
                                ' As on the RPPS side, when Mes equals MesFechamento13 a "D" run
                                ' subtracts the stored ValorPatronal13, or Valores13.ValorPatronal
                                ' when such a row exists, here gated by the INSS adiantamento
                                ' option. Any nonzero stored value counts, so a negative one
                                ' raises BVPATRONAL.
                                If Business.[Shared].Mes = firma.MesFechamento13 And TipoCalculo = "D" And optSINDICATOExtra = "S" And BVPATRONAL > 0 Then
                                    Dim valorDescInss13 As Decimal = 0

                                    Dim bvValoresList As List(Of Valores) = (New ValoresBusiness).List(True)
                                    Dim bvValores As Valores = (From x In bvValoresList
                                                                Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                    Dim bvValores13List As List(Of Valores13) = (New Valores13Business).List(True)
                                    Dim bvValores13 As Valores13 = (From x In bvValores13List
                                                                    Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                    If Not bvValores Is Nothing Then
                                        valorDescInss13 = bvValores.ValorPatronal13
                                    End If

                                    If Not bvValores13 Is Nothing Then
                                        valorDescInss13 = bvValores13.ValorPatronal
                                    End If

                                    If valorDescInss13 <> 0 Then
                                        BVPATRONAL = BVPATRONAL - valorDescInss13
                                    End If
                                Else
                                    ' For "REC", the INSS side takes the stored amount off
                                    ' BVEMPINST_PRE rather than BVPATRONAL and floors the result
                                    ' at 0, so 305 with 400 stored becomes 0.
                                    If TipoCalculo = "REC" Then
                                        Dim valorJaRecolhido As Decimal = 0

                                        Dim bvValoresList As List(Of Valores) = (New ValoresBusiness).List(True)
                                        Dim bvValores As Valores = (From x In bvValoresList
                                                                    Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                        Dim bvValores13List As List(Of Valores13) = (New Valores13Business).List(True)
                                        Dim bvValores13 As Valores13 = (From x In bvValores13List
                                                                        Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                                        If Not bvValores Is Nothing Then
                                            valorJaRecolhido = bvValores.ValorPatronal13
                                        End If

                                        If Not bvValores13 Is Nothing Then
                                            valorJaRecolhido = bvValores13.ValorPatronal
                                        End If

                                        If valorJaRecolhido <> 0 Then
                                            BVEMPINST_PRE = BVEMPINST_PRE - valorJaRecolhido

                                            If BVEMPINST_PRE < 0 Then
                                                BVEMPINST_PRE = 0
                                            End If

                                        End If
                                    End If

                                End If
                            End If
                        End If
                    Else
                        ' Code "2" outside "REC" zeroes the bases and amounts computed so far. In
                        ' "REC" only BINSSVERD is cleared, since BVEMPAPROV was already cleared
                        ' after the item loop. The FGTS, administrative and actuarial steps still
                        ' run afterwards.
                        If TipoCalculo <> "REC" Then
                            BINSSVERD = 0
                            BVEMPAPROV = 0
                            BVPATRONAL = 0
                            BVEMPINST_PRE = 0
                        Else
                            If auxFuncionario.INSS = "2" Then
                                BINSSVERD = 0
                            End If
                        End If
                    End If

                    'FGTS
                    If Not auxFuncionario.DataFGTS Is Nothing Then
                        ' The rate depends on the vinculo of the employee in the loop. Example:
                        ' base 2500 gives 200 at 8%, or 50 at 2% for vinculo 55.
                        If auxFuncionario.VinculoRAIS <> 55 Then
                            vFGTS = BVPATROFGTS * 8 / 100
                        Else
                            vFGTS = BVPATROFGTS * 2 / 100
                        End If
                        vFGTS = TiraCasasDecimais(vFGTS)
                        BVFGTS = vFGTS
                    Else
                        ' Without DataFGTS the FGTS base itself is cleared too, so both FGTS
                        ' values are stored as 0.
                        BVPATROFGTS = 0
                        BVFGTS = 0
                    End If

                    'taxa administrativa
                    If firma.RPPSTaxaAdministrativa > 0 And auxFuncionario.TipoPrevidencia <> TipoPrevidencia.INSS Then
                        BVADMINISTRATIVO = BINSSVERD * firma.RPPSTaxaAdministrativa / 100
                        If TipoCalculo <> "D" Then
                            If BVEMPAPROV > 0 Then
                                AdministrativoRPPS = BVEMPAPROV * firma.RPPSTaxaAdministrativa / 100
                            Else
                                AdministrativoRPPS = 0
                            End If
                        End If

                        If Business.[Shared].Mes = firma.MesFechamento13 And TipoCalculo = "D" And OpcaoPatronalAdiantamentoRPPS = "S" And BVPATRONAL > 0 Then
                            Dim valorTaxaAdm13 As Decimal = 0

                            Dim bvValoresList As List(Of Valores) = (New ValoresBusiness).List(True)
                            Dim bvValores As Valores = (From x In bvValoresList
                                                        Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                            Dim bvValores13List As List(Of Valores13) = (New Valores13Business).List(True)
                            Dim bvValores13 As Valores13 = (From x In bvValores13List
                                                            Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                            If Not bvValores Is Nothing Then
                                valorTaxaAdm13 = bvValores.ValorTaxaAdministrativa13
                            End If

                            If Not bvValores13 Is Nothing Then
                                valorTaxaAdm13 = bvValores13.ValorTaxaAdministrativa
                            End If

                            If valorTaxaAdm13 > 0 Then
                                BVADMINISTRATIVO = BVADMINISTRATIVO - valorTaxaAdm13
                            End If
                        End If
                    Else
                        ' INSS employees keep both administrative amounts at 0. Non-INSS employees
                        ' without a positive rate keep the zeros from the reset.
                        If auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS Then
                            BVADMINISTRATIVO = 0
                            AdministrativoRPPS = 0
                        End If
                    End If

                    'deficit atuarial
                    deficitAtuarial = firma.RPPSDeficitAtuarial
                    ' RPPSDeficitAtuarial is held in a String and compared as a number. As a
                    ' percentage it applies to BINSSVERD for BVNPATRONATUARIAL and to a positive
                    ' BVEMPAPROV for BVNDEFICITATUARIAL. BINSSVERD 5000 at 10 gives
                    ' BVNPATRONATUARIAL 500.
                    If deficitAtuarial > 0 Then
                        If auxFuncionario.Patronal = "N" Then
                            BVNPATRONATUARIAL = 0
                            BVNDEFICITATUARIAL = 0
                        Else
                            BVNPATRONATUARIAL = BINSSVERD * deficitAtuarial / 100
                        End If

                        If BVEMPAPROV > 0 Then
                            BVNDEFICITATUARIAL = BVEMPAPROV * deficitAtuarial / 100
                        Else
                            BVNDEFICITATUARIAL = 0
                        End If

                        ' This follows the same RPPS adiantamento "N" rule as the patronal amount:
                        ' a "D" run with no BVEMPMENOSDEZOITODIAS stores no actuarial amount.
                        If OpcaoPatronalAdiantamentoRPPS = "N" And BVEMPMENOSDEZOITODIAS = 0 And TipoCalculo = "D" Then
                            BVNPATRONATUARIAL = 0
                            BVNDEFICITATUARIAL = 0
                        End If

                        ' When Mes equals MesFechamento13, a "D" run subtracts the stored
                        ' TaxaAtuarial13, or Valores13.TaxaAtuarial when such a row exists. It
                        ' needs the adiantamento option of the employee's own regime to be "S" and
                        ' a positive BVPATRONAL.
                        If Business.[Shared].Mes = firma.MesFechamento13 And TipoCalculo = "D" And ((OpcaoPatronalAdiantamentoRPPS = "S" And auxFuncionario.TipoPrevidencia <> TipoPrevidencia.INSS) Or (optSINDICATOExtra = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS)) And BVPATRONAL > 0 Then
                            Dim valorAtuarial13 As Decimal = 0

                            Dim bvValoresList As List(Of Valores) = (New ValoresBusiness).List(True)
                            Dim bvValores As Valores = (From x In bvValoresList
                                                        Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                            Dim bvValores13List As List(Of Valores13) = (New Valores13Business).List(True)
                            Dim bvValores13 As Valores13 = (From x In bvValores13List
                                                            Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                            If Not bvValores Is Nothing Then
                                valorAtuarial13 = bvValores.TaxaAtuarial13
                            End If

                            If Not bvValores13 Is Nothing Then
                                valorAtuarial13 = bvValores13.TaxaAtuarial
                            End If

                            If valorAtuarial13 > 0 Then
                                BVNPATRONATUARIAL = BVNPATRONATUARIAL - valorAtuarial13
                            End If
                        End If
                    End If

                    ' A positive RPPSDeficitAtuarialValor is a fixed amount. Because this block
                    ' runs after the percentage block, it overrides that block's results when both
                    ' settings are positive.
                    AtuarialPercentualValor = firma.RPPSDeficitAtuarialValor
                    If AtuarialPercentualValor > 0 Then
                        If auxFuncionario.Patronal = "N" Then
                            BVNPATRONATUARIAL = 0
                            BVNDEFICITATUARIAL = 0
                        Else
                            BVNPATRONATUARIAL = AtuarialPercentualValor
                        End If

                        If BVEMPAPROV > 0 Then
                            BVNDEFICITATUARIAL = AtuarialPercentualValor
                        Else
                            BVNDEFICITATUARIAL = 0
                        End If

                        If OpcaoPatronalAdiantamentoRPPS = "N" And BVEMPMENOSDEZOITODIAS = 0 And TipoCalculo = "D" Then
                            BVNPATRONATUARIAL = 0
                            BVNDEFICITATUARIAL = 0
                        End If

                        If Business.[Shared].Mes = firma.MesFechamento13 And TipoCalculo = "D" And ((OpcaoPatronalAdiantamentoRPPS = "S" And auxFuncionario.TipoPrevidencia <> TipoPrevidencia.INSS) Or (optSINDICATOExtra = "S" And auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS)) And BVPATRONAL > 0 Then
                            Dim valorAtuarial13 As Decimal = 0

                            Dim bvValoresList As List(Of Valores) = (New ValoresBusiness).List(True)
                            Dim bvValores As Valores = (From x In bvValoresList
                                                        Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                            Dim bvValores13List As List(Of Valores13) = (New Valores13Business).List(True)
                            Dim bvValores13 As Valores13 = (From x In bvValores13List
                                                            Where x.Funcionario = auxFuncionario.Codigo).FirstOrDefault

                            If Not bvValores Is Nothing Then
                                valorAtuarial13 = bvValores.TaxaAtuarial13
                            End If

                            If Not bvValores13 Is Nothing Then
                                valorAtuarial13 = bvValores13.TaxaAtuarial
                            End If

                            If valorAtuarial13 > 0 Then
                                BVNPATRONATUARIAL = BVNPATRONATUARIAL - valorAtuarial13
                            End If
                        End If
                    End If

                    ' ApenasIRRF13ad with IdTipoCalculo 20 clears the INSS bases and BVPATRONAL
                    ' only after the administrative and actuarial amounts were already derived
                    ' from BINSSVERD, so those amounts remain. The same setting also makes the
                    ' method skip PrevidenciaVerifica after the loop.
                    If firma.ApenasIRRF13ad = True And IdTipoCalculo = 20 Then
                        BINSSVERD = 0
                        AuxINSSVERD = 0
                        BVPATRONAL = 0
                    End If

                    ' AuxINSSVERD falls back to BINSSVERD when it ended at zero, so 0 and 3200
                    ' give 3200. A negative AuxINSSVERD is kept as it is.
                    If AuxINSSVERD = 0 And BINSSVERD > 0 Then
                        AuxINSSVERD = BINSSVERD
                    End If

                    ' Rounding comes after the amounts are computed, so stored values are rounded
                    ' once, not the intermediate sums. Math.Round with AwayFromZero turns 10.125
                    ' into 10.13. BVFGTS, and BVEMPMENOSDEZOITODIAS except for company 57, go
                    ' through TiraCasasDecimais instead. BVPATRONAL uses Math.Round only for
                    ' companies 15 and 57 and FormatDecimal otherwise.
                    BVPATROFGTS = Math.Round(BVPATROFGTS, 2, MidpointRounding.AwayFromZero)
                    BVFGTS = TiraCasasDecimais(BVFGTS)
                    BINSSVERD = Math.Round(BINSSVERD, 2, MidpointRounding.AwayFromZero)
                    AuxINSSVERD = Math.Round(AuxINSSVERD, 2, MidpointRounding.AwayFromZero)

                    ' Writes BVPATRONAL and BVEMPMENOSDEZOITODIAS with ten decimals to the debug
                    ' output, before their own rounding below.
                    Debug.WriteLine("patro: " & BVPATRONAL.ToString("F10"))
                    Debug.WriteLine("FUNCIONAL: " & BVEMPMENOSDEZOITODIAS.ToString("F10"))

                    If Business.[Shared].Empresa = 15 Or Business.[Shared].Empresa = 57 Then
                        BVPATRONAL = Math.Round(BVPATRONAL, 2, MidpointRounding.AwayFromZero)
                    Else
                        BVPATRONAL = FormatDecimal(BVPATRONAL, 2)
                    End If

                    If Business.[Shared].Empresa = 57 Then
                        BVEMPMENOSDEZOITODIAS = Math.Round(BVEMPMENOSDEZOITODIAS, 2, MidpointRounding.AwayFromZero)
                    Else
                        BVEMPMENOSDEZOITODIAS = TiraCasasDecimais(BVEMPMENOSDEZOITODIAS)
                    End If

                    BVADMINISTRATIVO = Math.Round(BVADMINISTRATIVO, 2, MidpointRounding.AwayFromZero)
                    AdministrativoRPPS = Math.Round(AdministrativoRPPS, 2, MidpointRounding.AwayFromZero)

                    ' INSS employees never store actuarial values. For others, BVNPATRONATUARIAL
                    ' keeps four decimals while BVNDEFICITATUARIAL is rounded to two.
                    If auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS Then
                        BVNPATRONATUARIAL = 0
                        BVNDEFICITATUARIAL = 0
                    Else
                        BVNPATRONATUARIAL = Math.Round(BVNPATRONATUARIAL, 4, MidpointRounding.AwayFromZero)
                        BVNDEFICITATUARIAL = Math.Round(BVNDEFICITATUARIAL, 2, MidpointRounding.AwayFromZero)
                    End If

                    BVSALFAMRET = Math.Round(BVSALFAMRET, 2, MidpointRounding.AwayFromZero)
                    BVSALMATERRET = Math.Round(BVSALMATERRET, 2, MidpointRounding.AwayFromZero)

                    BVEMPAPROV = Math.Round(BVEMPAPROV, 2, MidpointRounding.AwayFromZero)
                    BVEMPINST_PRE = Math.Round(BVEMPINST_PRE, 2, MidpointRounding.AwayFromZero)
                    BVEMPAPOSDEZOITODIAS = Math.Round(BVEMPAPOSDEZOITODIAS, 2, MidpointRounding.AwayFromZero)

                    ' InclusoFAU sums the family and maternity amounts that the deduction options
                    ' allow. For INSS it takes both unless INSSDeduzSalarioFamilia is "N". For
                    ' others it takes the family amount unless RPPSDeduzSalarioFamilia is "N",
                    ' plus the maternity amount unless RPPSDeduzSalarioMaternidade is "N". A
                    ' Nothing option is not equal to "N", so the amount is included.
                    InclusoFAU = 0
                    InclusoFAU = 0

                    If auxFuncionario.TipoPrevidencia = TipoPrevidencia.INSS Then
                        If Not firma.INSSDeduzSalarioFamilia = "N" Then
                            InclusoFAU = BVSALFAMRET + BVSALMATERRET
                        End If
                    Else
                        If Not firma.RPPSDeduzSalarioFamilia = "N" Then
                            InclusoFAU = BVSALFAMRET
                        End If
                        If Not firma.RPPSDeduzSalarioMaternidade = "N" Then
                            InclusoFAU = InclusoFAU + BVSALMATERRET
                        End If

                    End If

                    ' Outside MesFechamento13, a "D" run with ObrigacaoPatronal 0 stores no
                    ' BVPATRONAL, BVADMINISTRATIVO or BVNPATRONATUARIAL. The bases and other
                    ' amounts are still written.
                    If Business.[Shared].Mes <> firma.MesFechamento13 And TipoCalculo = "D" And firma.ObrigacaoPatronal = 0 Then
                        BVPATRONAL = 0
                        BVADMINISTRATIVO = 0
                        BVNPATRONATUARIAL = 0
                    End If

                    ' "D" runs replace the employee's Valores13 row: Delete by employee code, then
                    ' Insert a new object built from the final values. Executa is overwritten by
                    ' each call and not read, so a failed Delete or Insert leaves the method's
                    ' result unchanged.
                    If TipoCalculo = "D" Then
                        Dim auxValores13 As Valores13
                        Executa = (New Valores13Business).Delete(auxFuncionario.Codigo)
                        auxValores13 = (New Utils).AlimentaObjetoValores13(auxFuncionario, BVPATROFGTS, BVFGTS, BINSSVERD, BVPATRONAL, BVEMPMENOSDEZOITODIAS, BVADMINISTRATIVO, InclusoFAU, BVNPATRONATUARIAL, AuxINSSVERD, BVSALFAMRET, BVSALMATERRET, BPATRESP, auxBaseINSSPATRONAL, auxBaseINSSPATRONAL, PatronalComp, FuncionalComp)
                        Executa = (New Valores13Business).Insert(auxValores13)
                    Else
                        'cálculo referente a rescisória
                        Dim optrec As String = ""
                        ' Traced through every branch, optrec is "Sim" whenever TipoCalculo is
                        ' "REC" and "Não" otherwise, whatever ManterCalculoMes holds. The same
                        ' value is passed to Delete and to AlimentaObjetoValores.
                        If TipoCalculo = "REC" And Not CalculoRescisaoForm Is Nothing Then
                            If CalculoRescisaoForm.ManterCalculoMes = 1 And TipoCalculo = "REC" Then
                                optrec = "Sim"
                            Else
                                If TipoCalculo = "REC" Then
                                    optrec = "Sim"
                                Else
                                    optrec = "Não"
                                End If
                            End If
                        Else
                            If TipoCalculo = "REC" Then
                                optrec = "Sim"
                            Else
                                optrec = "Não"
                            End If
                        End If

                        ' Monthly and "REC" runs replace the Valores row the same way. They also
                        ' pass BVEMPAPROV, BVEMPINST_PRE, BVEMPAPOSDEZOITODIAS, AdministrativoRPPS
                        ' and BVNDEFICITATUARIAL, which the Valores13 row does not receive.
                        Dim auxValores As Valores
                        Executa = (New ValoresBusiness).Delete(auxFuncionario.Codigo, optrec)
                        auxValores = AlimentaObjetoValores(auxFuncionario, BVPATROFGTS, BVFGTS, BINSSVERD, BVPATRONAL, BVEMPMENOSDEZOITODIAS, BVADMINISTRATIVO, BVEMPAPROV, BVEMPINST_PRE, BVEMPAPOSDEZOITODIAS, AdministrativoRPPS, InclusoFAU, optrec, BVNPATRONATUARIAL, BVNDEFICITATUARIAL, AuxINSSVERD, BVERD, BVSALFAMRET, BVSALMATERRET, BPATRESP, auxBaseINSSPATRONAL, auxBaseINSSPATRONAL, PatronalComp, FuncionalComp)
                        Executa = (New ValoresBusiness).Insert(auxValores)

                    End If
                End If
            Next

            ' PrevidenciaVerifica receives the funcionario argument and BVPATROFGTS as the last
            ' processed employee left it, or 0 when no calculation rows were found.
            If firma.ApenasIRRF13ad = True And IdTipoCalculo = 20 Then
                cmd = True
            Else
                cmd = PrevidenciaVerifica(funcionario, BVPATROFGTS, empresa, TipoCalculo, itemList)
            End If

            ' The result of PrevidenciaVerifica becomes the method's result. With ApenasIRRF13ad
            ' and IdTipoCalculo 20 the call is skipped and True is returned.
            If Not cmd Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception

            Return False

        End Try
    End Function
End Class

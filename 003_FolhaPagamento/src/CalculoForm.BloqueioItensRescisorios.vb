' Decides whether a payroll item is blocked from calculation and, for termination items, which
' routine produces its value. The sick-leave routine writes or updates one employee's allowance
' entry. The two blocking functions return True when an item must be skipped. The termination
' routine sends each item, by its table code, either to a dedicated calculation or to
' OUTRAS_CLASSI. All of them read and write state shared across the form, such as TipoCalc, Trab,
' contar, Horas, Total and the CalculoRescisaoForm option flags, so values set here are still in
' place for the routines called next. Missing setup and errors increment InconsistenciaCalculo and
' add a line to calculoTextBox instead of stopping the run.
Imports Business
Imports System.Windows

Partial Public Class CalculoForm
    Inherits Form


    ''' <summary>
    ''' Writes the sick-leave allowance value for one employee into the calculation. It uses
    ''' Insert13 when TipoCalc is "D", and otherwise an update or an insert of the monthly entry.
    ''' Each write is followed by a log record.
    ''' </summary>
    Sub InseriAuxilioDoenca_calcular(funcionarioAtual As Funcionario)
        ' The company setting enables the routine unless it is Nothing, "Não" or empty. Any other
        ' text, not only "Sim", turns it on.
        If Not (empresa.AuxilioDoenca Is Nothing Or empresa.AuxilioDoenca = "Não" Or empresa.AuxilioDoenca = "") Then
            ' The first item with table code "41" and a code below 500 is used. Any further
            ' matching items are ignored.
            Dim itemAuxilioDoenca = itemList.Where(Function(x) x.CodigoTabela = "41" And x.Codigo < 500).FirstOrDefault()
            ' A missing item does not raise an error. It is counted as an inconsistency and
            ' reported in the text box, and the employee gets no sick-leave entry.
            If itemAuxilioDoenca Is Nothing Then
                InconsistenciaCalculo += 1
                calculoTextBox.Text &= vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado nenhum item definido com código de tabela 41 - Auxílio Doença, o cálculo não será efetuado automaticamente!" & vbCrLf
            Else
                ' contar is a shared field reused here. A row in bloqueioList for this employee
                ' and item means the user blocked it, so nothing is written.
                contar = bloqueioList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo And x.Item = itemAuxilioDoenca.Codigo).Count
                If contar = 0 Then
                    ' The quantity stored with the entry depends on the calculation type: months
                    ' proportional to the 13th salary for "D", days of leave for every other type.
                    If TipoCalc = "D" Then
                        Trab = mesesProporcional13
                    Else
                        Trab = DiasAfast
                    End If

                    ' Adds the Valor of every sick-leave row below item 500 that GetCalcular
                    ' returns for the employee, using the same code limit as the item lookup.
                    Dim valorAuxilioDoença As Decimal? = New AuxilioDoencaBusiness().GetCalcular(funcionarioAtual.Codigo, Nothing).Where(Function(x) x.Item < 500).Sum(Function(x) x.Valor)
                    ' Only a positive total is written. A zero or negative sum writes and logs
                    ' nothing. A Nothing sum also fails the comparison, because a comparison with
                    ' Nothing is not True.
                    If (valorAuxilioDoença > 0) Then
                        If TipoCalc = "D" Then
                            result = New CalculoBusiness().Insert13(funcionarioAtual, itemAuxilioDoenca, Trab, valorAuxilioDoença, Nothing)
                        Else
                            ' Checks whether a monthly entry for this employee and item already
                            ' exists. This lets a repeated run update it rather than add a second
                            ' one.
                            contar = New CalculoBusiness().GetCalculoMensalCalcular(funcionarioAtual.Codigo, itemAuxilioDoenca.Codigo).Count
                            If contar > 0 Then
                                result = New CalculoBusiness().UpdateCalcular(funcionarioAtual, itemAuxilioDoenca, Trab, valorAuxilioDoença, 0)
                            Else
                                result = New CalculoBusiness().InsertCalcular(funcionarioAtual, itemAuxilioDoenca, Trab, valorAuxilioDoença, 0)

                            End If
                        End If
                        ' The log receives the operation code 10, the calculation type, the item,
                        ' the quantity in Trab and the value, after either branch has written.
                        result = New LogBusiness().GravaTbLog(10, funcionarioAtual.Codigo, funcionarioAtual.Digito, funcionarioAtual.Digito, TipoCalc, itemAuxilioDoenca.Codigo, Trab, valorAuxilioDoença, 0, gbtela)
                    End If
                End If
            End If
        End If
        ' Trab and SalAuxilioDoenca are cleared on every exit path, including the disabled and
        ' blocked cases, so the next employee or routine does not inherit them.
        Trab = 0
        SalAuxilioDoenca = 0

    End Sub

    ''' <summary>
    ''' Returns True when the employee's function (CodFuncao) forbids the item's table code.
    ''' CodFuncao 0 means there is no function to check, so nothing is blocked.
    ''' </summary>
    Function BloqueioItensFuncoes(itemAtual As Item)

        ' Zero is checked before the lookup, so an employee without a function never sees the "not
        ' found" message.
        If CodFuncao = 0 Then Return False
        ' Takes the first function in funcaoList with this code. Duplicate codes beyond the first
        ' are never consulted.
        Dim mafuncao = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault
        If mafuncao Is Nothing Then
            ' An unknown function code blocks the item, and a modal message box appears once for
            ' each item checked.
            MsgBox("Não foi encontrada a função: " & CodFuncao, MsgBoxStyle.Critical)
            Return True
        End If
        ' Each flag blocks only its own table code: "05", "06", "26" and "09" are blocked by an
        ' "N" flag. The 13th-salary flag at "04" is compared with "Não", so an "N" there does not
        ' block.
        If mafuncao.Calcular14 = "N" And itemAtual.CodigoTabela = "05" Then Return True
        If mafuncao.SextaParte = "N" And itemAtual.CodigoTabela = "06" Then Return True
        If mafuncao.Quinquenio = "N" And itemAtual.CodigoTabela = "26" Then Return True
        If mafuncao.Anuenio = "N" And itemAtual.CodigoTabela = "09" Then Return True
        If mafuncao.DecimoTerceiro = "Não" And itemAtual.CodigoTabela = "04" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns True when a general rule blocks the item for the current run. The rules come from
    ''' the calculation type and the employee's leave state, and the first rule that matches
    ''' decides.
    ''' </summary>
    Function BloqueioGeral(itemAtual As Item)
        '_____________________________________________________________________________________________________________'
        'ROTINA PARA BLOQUEIOS GERAIS'
        '______________R E G R A   G E R A L   P A R A   T O D A S   C L Á S S I F I C A Ç Õ E S_______________________'
        '
        If TipoCalc = "D" And Calc13 = "N" Then Return True
        '
        'I T E N S   N Á O   C A L C U L A D O S   N O   R E S C I S Ó R I O   ( C R O N O G R A M A   R E S C I S O R I O )'
        '_____________________________________________________________________________________________________________'

        If TipoCalc = "REC" And itemAtual.Rescisao = "Não" Then Return True
        '
        'N Ã O   C A L C U L A   5 Ã O - G A R A N T I A   E M   A N O ( S ) <   1'
        '_____________________________________________________________________________________________________________'

        If Business.[Shared].Empresa = 22 And itemAtual.CodigoTabela = "05" And ANO_TRAB < 1 Then Return True
        '
        'BLOQUEIO _____________________________LICENÇA MATERNIDADE - E C 20________________________________________'
        '_____________________________________________________________________________________________________________'

        If (LicencaMaternidade = "S" Or ProMaternidade = "S") And itemAtual.CalculaLicencaMaternidade Then Return True
        '
        'BLOQUEIO _____________________________AUXÍLIO DOENÇA________________________________________'
        '_______________________________________________________________________________________________________________'

        If VariaveisGlobais.AuxilioDoenca = "S" And itemAtual.CalculaAuxilioDoenca And TRABALHOU = 0 And Not Business.[Shared].Empresa = 15 Then Return True

        ' Reached only when no rule above matched, so the item is calculated.
        Return False
    End Function

    ''' <summary>
    ''' Handles one termination item. The table code picks at most one block, because each block
    ''' tests a different code. In every block except 76 and 77, existing manual termination entries
    ''' for the employee and item, or a disabled form option, send the item to OUTRAS_CLASSI instead
    ''' of the automatic routine.
    ''' </summary>
    Sub ItensRescisorios(funcionarioAtual As Funcionario, itemAtual As Item, Optional calcula13Rescisao As Boolean = True)
        ' Any exception from the called routines is caught for this item only. The caller can then
        ' go on with the remaining items.
        Try
            '________________________________________________________________________________________________________________________________
            'Calculo do Décimo Terceiro Salário Rescisório                                                                                 '
            '_______________________________________________________________________________________________________________________________'
            If itemAtual.CodigoTabela = "82" Then
                ' Runs for every table "82" item, before the manual-entry count and the option
                ' checks, so it runs even when the item itself falls back to OUTRAS_CLASSI.
                RescisaoAdiant13Salario(funcionarioAtual)

                ' A non-zero count means termination entries were already entered by hand for this
                ' employee and item, and they take precedence over the automatic calculation.
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count

                If CalculoRescisaoForm.SalarioProporcional = 1 AndAlso contar = 0 Then
                    ' The first condition is tested before the month-12 branch for eventual
                    ' teachers, so a company-39 run with Media13 set never reaches the teacher
                    ' routine.
                    If CalculoRescisaoForm.Media13 = 1 And Business.[Shared].Empresa = 39 Then
                        Rescisao13Salario(funcionarioAtual, itemAtual)
                        'chamada para o processamento de média de 13.º salário devido a horas prestadas (por Media de Horas). Item 82
                    ElseIf CalculoRescisaoForm.RescisaoProfessorEventual = 1 AndAlso Business.[Shared].Mes = 12 Then
                        RescisaoCompl13SalarioProfEventual(funcionarioAtual, itemAtual)
                    Else
                        RescisaoHoras13Salario(funcionarioAtual, itemAtual)
                    End If
                Else
                    ' The last argument 0 is passed in every fallback call in this routine.
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0) 'Processamento automático de outras classificações
                End If
            End If

            '_______________________________________________________________________________________________________________________________
            'Calculo de Férias Proporcionais - Rescisão
            'Código de tabela 32
            '_______________________________________________________________________________________________________________________________
            If itemAtual.CodigoTabela = "32" Then

                ' Table "32" needs both the proportional-vacation option and the absence of manual
                ' entries.
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If CalculoRescisaoForm.FeriasProporcionais = 1 AndAlso contar = 0 Then
                    If CalculoRescisaoForm.RescisaoProfessorEventual = 1 AndAlso Business.[Shared].Mes = 12 Then
                        ' With the eventual-teacher option set, this routine replaces the
                        ' hours-based calculation only when Business.Shared.Mes is 12. In other
                        ' months the hours path below is used.
                        RescisaoFeriasProporcionaisProfEventual(funcionarioAtual, itemAtual)
                    Else
                        ' Horas is a shared field. It holds the quantity returned for proportional
                        ' vacation, and the value below is derived from it.
                        Horas = RescisaoHorasFeriasProporcionais(funcionarioAtual, itemAtual)
                        ' The base is treated as a 30-day amount scaled by Horas. For example, a
                        ' base of 3000 and Horas of 15 give 3000 / 30 * 15 = 1500.00. Math.Round
                        ' to 2 places uses the default to-even midpoint rule.
                        Total = Math.Round(CalculoRescisaoForm.BaseCalculoFeriasProp / 30 * Horas, 2)
                        ' A zero or negative Total skips Grava12. Total and Horas stay in the
                        ' shared fields when Grava12 runs.
                        If Total > 0 Then Grava12(funcionarioAtual, itemAtual)
                    End If
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)  'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '______________________________________________________________________________________________________________________________'
            'Calculo Férias Proporcionais S Thirds - Rescisão'
            'Código de tabela 35'
            '______________________________________________________________________________________________________________________________'
            If itemAtual.CodigoTabela = "35" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If CalculoRescisaoForm.SobreFeriasProp = 1 AndAlso contar = 0 Then
                    ' The same BaseCalculoFeriasProp used for table "32" is passed here, so both
                    ' items rest on one base.
                    RescisaoTercoProporcional(funcionarioAtual, itemAtual, CalculoRescisaoForm.BaseCalculoFeriasProp)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)  'PROCESSAMENTO DE OUTRAS CLASSICAÇÕES
                End If
            End If
            '_______________________________________________________________________________________________________________________________
            'Calculo de 1/N do Aviso Prévio
            'Código de tabela = 89'
            '_______________________________________________________________________________________________________________________________'
            If itemAtual.CodigoTabela = "89" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                ' Table "89" has no form option. It is calculated automatically only when there
                ' are no manual entries and TipoAvisoPrevio is "2".
                If contar = 0 And TipoAvisoPrevio = "2" Then
                    RescisaoTercoProporcionalAviso(funcionarioAtual, itemAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)  'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '_______________________________________________________________________________________________________________________________
            'Calculo de Férias Vencidas - Rescisão
            'Código da Tabela 36'
            '_______________________________________________________________________________________________________________________________
            If itemAtual.CodigoTabela = "36" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If CalculoRescisaoForm.FeriasVencidas = 1 AndAlso contar = 0 Then
                    ' The two routines run in sequence for the same item. The order is kept as
                    ' written.
                    RescisaoFeriasVencidas(funcionarioAtual, itemAtual)
                    RescisaoHorasFeriasVencidas(funcionarioAtual, itemAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0) 'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '_______________________________________________________________________________________________________________________________
            'Calculo Férias Vencidas S Thirds - Rescisão'
            'Código de tabela 37'
            '_______________________________________________________________________________________________________________________________'
            If itemAtual.CodigoTabela = "37" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If CalculoRescisaoForm.SobreFeriasVencidas = 1 AndAlso contar = 0 Then
                    RescisaoTercoVencidas(funcionarioAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0) 'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '_______________________________________________________________________________________________________________________________
            'Férias Vencidas S' 1/3 em Dobro - Rescisão
            'Código de tabela 76
            '_______________________________________________________________________________________________________________________________
            If CalculoRescisaoForm.FeriasVencidasDobro = 1 AndAlso itemAtual.CodigoTabela = "76" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If contar = 0 Then
                    RescisaoFeriasVencidasDobro(funcionarioAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0) 'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '_______________________________________________________________________________________________________________________________
            'Férias Vencidas S' 1/3 em Dobro S.1/3 - Rescisão
            'Código de tabela 77
            '_______________________________________________________________________________________________________________________________
            If CalculoRescisaoForm.SobreFeriasVencidasDobro = 1 AndAlso itemAtual.CodigoTabela = "77" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If contar = 0 Then
                    RescisaoTercoVencidasDobro(funcionarioAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0) 'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            'Calculo de Aviso Prévio Indenizado - Rescisão
            'Código de tabela 39
            '_______________________________________________________________________________________________________________________________
            If itemAtual.CodigoTabela = "39" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                ' Table "39" uses the same TipoAvisoPrevio value "2" as tables "89", "87" and
                ' "88".
                If contar = 0 And TipoAvisoPrevio = "2" Then
                    AvisoPrevioIndenizado_Empregador(funcionarioAtual, itemAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)  'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '_______________________________________________________________________________________________________________________________
            'Calculo de Aviso Prévio Indenizado - Rescisão m.obra temporario
            'Código de tabela 67
            '_______________________________________________________________________________________________________________________________
            If itemAtual.CodigoTabela = "67" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                ' Table "67" differs from the other notice items: it is calculated automatically
                ' only when TipoAvisoPrevio is "4".
                If contar = 0 And TipoAvisoPrevio = "4" Then
                    avisoprevioindenizado_trabalhador(funcionarioAtual, itemAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)  'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '________________________________________________________________________________________________________________________________
            'Calculo Proporcional 13o sobre Aviso Prévio Indenizado - Rescisão
            'Código de tabela = 87'
            '_______________________________________________________________________________________________________________________________'
            If itemAtual.CodigoTabela = "87" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If contar = 0 And TipoAvisoPrevio = "2" Then
                    DecimoTerceiroIndenizadoEmpregador(funcionarioAtual, itemAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)  'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If
            '_______________________________________________________________________________________________________________________________
            'Calculo Proporcional Férias sobre Aviso Prévio Indenizado - Rescisão
            'Código de tabela = 88'
            '_______________________________________________________________________________________________________________________________'
            If itemAtual.CodigoTabela = "88" Then
                contar = New LancamentoRescisorioBusiness().List(funcionarioAtual.Codigo, itemAtual.Codigo).Count
                If contar = 0 And TipoAvisoPrevio = "2" Then
                    FeriasAvisoPrevioIndenizado(funcionarioAtual, itemAtual)
                Else
                    OUTRAS_CLASSI(funcionarioAtual, itemAtual, 0)  'PROCESSAMENTO DE OUTRAS CLASSIFICAÇÕES
                End If
            End If

        Catch ex As Exception
            ' The error is counted and reported with the employee and item codes. Any values the
            ' failed routine set in shared fields before throwing are left as they were.
            InconsistenciaCalculo += 1
            calculoTextBox.Text &= vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Erro ao calcular o item " & itemAtual.Codigo & ": " & ex.Message & vbCrLf
        End Try

    End Sub



End Class

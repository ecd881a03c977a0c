' Runs the payroll calculation for one employee on this form. Calculo checks the employee's salary
' band, category and function, and picks the band into fxSal and the function into CodFuncao. It
' then reads the monthly hours and calls CorrigeAtividade. Next it calls BloqueiaFuncao, which
' reads CodFuncao and so has to run after it is set. It then collects worked days or 13th-salary
' months, and finally decides from Atividade, CalcularAfastado and TipoCalc whether
' ALIMENTA_CALCULAR99 and ITEM_CODVENDES run. Form-level state such as gbtela, TipoCalc, result,
' TRABALHOU and InconsistenciaCalculo carries between calls, and each skip writes its reason to
' calculoTextBox.
Imports Business.Data
Imports Business
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports System.Management
Imports System.Data.OleDb
Imports Business.Helper

Partial Public Class CalculoForm
    Inherits Form

    'Variáveis relacionadas a movimentação do funcionário

    Public Function Calculo(funcionarioAtual As Funcionario) As Boolean
        ' Any exception is shown in a message box and the function then ends without a Return, so
        ' it yields the Boolean default False.
        Try


            movimentacaoativaGlobal = False
            ' The form's ano/mes fields hide [Shared].Ano/Mes in the routines that import Business.[Shared].
            ano = [Shared].Ano : mes = [Shared].Mes
            ' For rescission runs ("REC") the shared calculation variables are cleared before each
            ' employee.
            If TipoCalc = "REC" Then LimparVariaveis()

            ' The value "basecalcular" is only set further down after an inner base calculation;
            ' it is cleared here so that it does not affect this employee's checks.
            If gbtela = "basecalcular" Then
                gbtela = ""
            End If
            'Funcionário está comissionado com calculo proporcional
            If funcionarioAtual IsNot Nothing Then
                ' Employees with PensaoJudicial skip band selection, leave CodFuncao unchanged and
                ' are never blocked by BloqueiaFuncao.
                If Not funcionarioAtual.PensaoJudicial Then
                    If funcionarioAtual.FxsAL Is Nothing Then
                        calculoTextBox.Text &= vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Faixa salarial não encontrada. Cálculo Não Efetuado!" & vbCrLf
                        InconsistenciaCalculo += 1
                        Return False
                    Else
                        ' When called from the frmavaliacao calculation with gbfxsal filled, that
                        ' band replaces the employee's own band.
                        If gbtela = "calcular" And gbtela_aux = "frmavaliacao" And gbfxsal <> "" Then
                            fxSal = gbfxsal
                        Else
                            If funcionarioAtual.CalculaComissionada Then
                                ' And binds tighter than Or, so the employee's own band is kept in
                                ' two cases: the company prorates and the commission started in
                                ' the period being calculated, or the commission ends in that
                                ' period. In every other case the commission function's band is
                                ' used.
                                If (empresa.CalculaComissionadaProporcional) And (Month(funcionarioAtual.InicioComissao) = [Shared].Mes And Year(funcionarioAtual.InicioComissao) = [Shared].Ano Or (funcionarioAtual.FimComissao IsNot Nothing AndAlso (Month(funcionarioAtual.FimComissao) = [Shared].Mes And Year(funcionarioAtual.FimComissao) = [Shared].Ano))) Then
                                    fxSal = Trim(funcionarioAtual.FxsAL)
                                Else
                                    fxSal = funcionarioAtual.FXSalFuncaoComissao
                                End If
                            Else
                                fxSal = Trim(funcionarioAtual.FxsAL)
                            End If
                        End If
                    End If
                End If

                ' Prior service is summed from the TempoAnterior records, and null parts are
                ' skipped. For example, records of (2 years, 5 months) and (1 year, no months)
                ' give Anos 3 and Ms 5.
                Dim Ms = 0
                Dim Anos = 0

                Dim tempoAnteriorList = New TempoAnteriorBusiness().List(funcionarioAtual.Codigo)
                For Each tempoAnterior As Business.TempoAnterior In tempoAnteriorList
                    If tempoAnterior.Ano IsNot Nothing Then
                        Anos += tempoAnterior.Ano
                    End If
                    If tempoAnterior.Mes IsNot Nothing Then
                        Ms += tempoAnterior.Mes
                    End If
                Next

                If funcionarioAtual.Categoria Is Nothing Then
                    calculoTextBox.Text &= vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Categoria não encontrada. Cálculo Não Efetuado!" & vbCrLf
                    InconsistenciaCalculo += 1
                    Return False
                End If
                ' A commissioned employee is calculated under the commission function. Otherwise
                ' CGFUNCAO is required, except for pension employees.
                If (funcionarioAtual.CalculaComissionada And funcionarioAtual.CalculaComissionada IsNot Nothing) Then
                    CodFuncao = funcionarioAtual.FuncaoComissao
                Else
                    If Not funcionarioAtual.PensaoJudicial Then
                        If funcionarioAtual.CGFUNCAO IsNot Nothing Then
                            CodFuncao = funcionarioAtual.CGFUNCAO
                        Else
                            calculoTextBox.Text &= vbCrLf & "Funcionário: " & funcionarioAtual.Codigo & " - " & funcionarioAtual.Nome & ". Não foi encontrado função cadastrada. Cálculo Não Efetuado!" & vbCrLf
                            InconsistenciaCalculo += 1
                            Return False
                        End If
                    End If
                End If
                JORESP = busca_horas_mensais(funcionarioAtual) 'BuscandoHorasMensais

                ' This must run before BloqueiaFuncao and the branches below, since they all read
                ' Atividade. It can set Atividade to 0 when a leave ended this period; when an open
                ' leave exists it returns -1 and Atividade is kept as it is.
                Dim atividadeCorrigida As Integer = CorrigeAtividade(funcionarioAtual)
                If atividadeCorrigida <> -1 Then funcionarioAtual.Atividade = atividadeCorrigida

                ' A True result from BloqueiaFuncao means the employee is skipped without counting
                ' an inconsistency.
                result = BloqueiaFuncao(funcionarioAtual)
                If result Then
                    Return False
                End If
                ' For TipoCalc "D" the months for the 13th salary are fetched only for non-active
                ' employees or companies 61 and 13. Every other type fetches worked days instead.
                If TipoCalc = "D" Then
                    If funcionarioAtual.Atividade <> "1" Or ([Shared].Empresa = "61" Or [Shared].Empresa = "13") Then
                        'buscar avos (meses trabalhados)
                        result = BUSCA_13(funcionarioAtual, Nothing)
                        If Not result Then
                            Return False
                        End If
                    End If

                Else
                    result = BuscaDias(funcionarioAtual, Nothing)
                    If Not result Then
                        Return False
                    End If
                End If

                ' Rescission calculations with MantemCalculo "0" block the normal calculation,
                ' except in "REC" runs or from the "calcular" screen.
                Dim lista = New CalculoBusiness().GetCalculoRescisorio(funcionarioAtual.Codigo, Nothing)
                Dim quantcalculo As Integer = lista.Where(Function(x) x.MantemCalculo.ToString() = "0").Count

                If quantcalculo > 0 And TipoCalc <> "REC" And gbtela <> "calcular" Then
                    TRABALHOU = 0
                    Return False
                End If


                'Se Trabalhou =0 não poderá calcular nas demais planilhas da rescisão
                If funcionarioAtual.Atividade = 1 Then
                    ' An active employee is not recalculated when retroactive payments are
                    ' selected.
                    If pagamentosRetroativoCheckBox.CheckState = CheckState.Checked Then
                        TRABALHOU = 0
                        Return False
                    End If
                End If

                ' A null Qualificacao becomes 0 so that the comparison with 3 below is always
                ' defined.
                If funcionarioAtual.Qualificacao Is Nothing Then funcionarioAtual.Qualificacao = 0
                ' Skips employees dismissed before the period. Both sides are "yyyyMM" strings;
                ' the month is padded, so 7 becomes "07", and the string order then matches the
                ' numeric order. Qualificacao 3, "REC" runs and the "calcular" screen are exempt.
                If TipoCalc <> "REC" And funcionarioAtual.DataDemissao IsNot Nothing AndAlso Mid(funcionarioAtual.DataDemissao, 1, 2) <> "00" And funcionarioAtual.Qualificacao <> 3 And Format(funcionarioAtual.DataDemissao, "yyyyMM") < CStr([Shared].Ano) + Format([Shared].Mes, "0#") And gbtela <> "calcular" Then
                    Return False
                End If

                ' Atividade 0 goes straight to the calculation in the final Else. Other states
                ' depend on CalcularAfastado.
                If funcionarioAtual.Atividade <> 0 Then
                    If funcionarioAtual.CalcularAfastado <> "N" Then
                        If TipoCalc = "D" Then
                            ' For the 13th salary, the calculation runs only when at least one
                            ' proportional month was found.
                            If mesesProporcional13 > 0 Then
                                ALIMENTA_CALCULAR99(funcionarioAtual)
                                result = ITEM_CODVENDES(funcionarioAtual)
                            End If
                        Else
                            ' An employee on leave with reason 70 and no worked or leave days gets
                            ' nothing calculated here, and result keeps the value from BuscaDias.
                            If funcionarioAtual.Atividade = 2 And MotAfast = 70 And TRABALHOU = 0 And DiasAfast = 0 Then
                            Else
                                ' On leave with no days of any kind, a base calculation is run
                                ' through Utils.calcular. TipoCalculo is saved and restored around
                                ' it, gbtela is marked so the next call resets it, and the days
                                ' are then fetched again.
                                If funcionarioAtual.Atividade = 2 And TRABALHOU = 0 And DiasAfast = 0 And DiasMaternidade = 0 And DiasProMaternidade = 0 And gbtela <> "calcular" Then
                                    Dim TipoCalculoInterno = TipoCalculo
                                    calculando = "S"
                                    Dim calculoUtils As New Utils
                                    calculoUtils.calcular([Shared].Ano, [Shared].Mes, funcionarioAtual.Codigo, Nothing, False, Incorpora, IdTipoCalculo)
                                    calculando = ""
                                    TipoCalculo = TipoCalculoInterno
                                    gbtela = "basecalcular"
                                    BuscaDias(funcionarioAtual, Nothing)
                                End If
                                ' Atividade 3 without movativa jumps past the item calculation.
                                If funcionarioAtual.Atividade = 3 And movativa = False Then
                                    GoTo calcatividade
                                End If

                                ALIMENTA_CALCULAR99(funcionarioAtual)
                                result = ITEM_CODVENDES(funcionarioAtual)
                            End If
calcatividade:
                        End If

                        ' A failed item calculation goes to proximo, which reports the skip and
                        ' returns False.
                        If Not result Then
                            GoTo proximo
                        End If
                    Else
                        ' With CalcularAfastado "N", the period is taken from the dismissal date
                        ' only when the employee has monthly entries. DataDemissao.Value throws if
                        ' it is null, and that exception ends in the Catch.
                        contar = lancamentoMensalList.Where(Function(x) x.Funcionario = funcionarioAtual.Codigo).Count
                        Dim mesCalculo As Nullable(Of Integer) = 0
                        Dim anoCalculo As Nullable(Of Integer) = 0
                        If contar > 0 Then
                            mesCalculo = Month(funcionarioAtual.DataDemissao.Value)
                            anoCalculo = Year((funcionarioAtual.DataDemissao.Value))
                        End If
                        ' The calculation runs when dismissal falls in this period or in "REC"
                        ' runs, provided no blocking rescission calculation exists. Otherwise it
                        ' runs only when monthly entries exist.
                        If ((mesCalculo = [Shared].Mes) AndAlso (anoCalculo = [Shared].Ano)) OrElse TipoCalc = "REC" Then
                            If quantcalculo = 0 Then
                                ALIMENTA_CALCULAR99(funcionarioAtual)
                                ITEM_CODVENDES(funcionarioAtual)
                            Else
                                Return False
                            End If

                        ElseIf contar > 0 Then
                            ALIMENTA_CALCULAR99(funcionarioAtual)
                            ITEM_CODVENDES(funcionarioAtual)
                        Else
                            Return False
                        End If
                    End If
                Else
                    ALIMENTA_CALCULAR99(funcionarioAtual)
                    ' DoEvents lets the form repaint between employees.
                    Application.DoEvents()
                    result = ITEM_CODVENDES(funcionarioAtual)
                    If Not result Then
                        Return False
                    End If
                End If


            End If
            ' When the run is cancelled, the call returns True without further checks.
            If canccalc Then
                Return True
            End If
            If funcionarioAtual Is Nothing Then
                GoTo proximo
            End If
            ' Existing monthly calculation records are counted. Any record, the "all" checkbox, or
            ' a "REC" or "D" run counts as success.
            contar = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, Nothing, True, True, 0, 0, 0, Nothing, Nothing).Count

            If (todosCheckBox.Checked = True Or contar > 0 Or TipoCalc = "REC" Or TipoCalc = "D") Then
                Return True
            End If

' Reached by GoTo for a null employee or a failed item calculation. It reports on the label and
' resets the cursor.
proximo:
19:
            calculandoLabel.Text = "Cálculo para funcionário(a) não efetuado !"
            Application.DoEvents()

            Me.Cursor = Cursors.Arrow
            Return False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the possibly corrected Atividade, or -1 when a leave has no return date; -1 is not
    ''' saved. On error the exception is passed on to the caller.
    ''' </summary>
    Public Function CorrigeAtividade(funcionarioAtual As Funcionario) As Integer
        ' Only Atividade 2 (on leave) is examined. Any other value is returned unchanged.
        Try
            'Caso tenha noga ocorrencia, não calcula. Rotina para sanar problemas no passado. Hoje isso não sera necessário,
            'porque não sera permitido iniciar a mesma nova ocorrencia sem termino da anterior
            If funcionarioAtual.Atividade = 2 Then
                ' A leave with no return date means an open leave, so the method returns -1 and
                ' nothing is changed.
                Dim nova As List(Of Afastamento) = New AfastamentoBusiness().ListAtual(funcionarioAtual.Codigo)
                Dim novaC As Afastamento = nova.Where(Function(x) x.Retorno Is Nothing).FirstOrDefault
                If novaC IsNot Nothing Then
                    'existe nova ocorrencia. Sai sem calcular. Essa rotina é só para buscar problemas com registros que não sala sem estava dentro da rotina
                    Return -1
                End If

                ' The most recent leave with a return date is used. If that return falls in the
                ' period, Atividade becomes 0 and is saved with UpdateAtividade, and the result is
                ' stored in the form's result field.
                Dim lista As List(Of Afastamento) = New AfastamentoBusiness().ListAtual(funcionarioAtual.Codigo)
                Dim listaC As Afastamento = lista.Where(Function(x) x.Retorno IsNot Nothing).OrderByDescending(Function(x) x.Retorno).FirstOrDefault
                If listaC IsNot Nothing Then
                    'verificando se o retorno de afastamento é do mes
                    If (Year(listaC.Retorno) = [Shared].Ano And Month(listaC.Retorno) = [Shared].Mes) Then
                        funcionarioAtual.Atividade = 0
                        result = New FuncionarioBusiness().UpdateAtividade(funcionarioAtual.Codigo, funcionarioAtual.Atividade)
                    End If
                End If
            End If
            Return funcionarioAtual.Atividade
        Catch ex As Exception
            ' Throw keeps the original stack, and the exception reaches the Catch in Calculo.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the employee must not be calculated. It reads CodFuncao, which Calculo
    ''' sets beforehand.
    ''' </summary>
    Public Function BloqueiaFuncao(funcionarioAtual As Funcionario) As Boolean
        If funcionarioAtual.PensaoJudicial Then
            Return False
        End If
        ' The function is looked up in funcaoList by CodFuncao. If none is found, only active
        ' employees are allowed through below.
        Dim funcaoFuncionario As Funcao = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault
        If funcaoFuncionario IsNot Nothing Then
            ' A function marked "Não" or "N" for the 13th salary blocks the 13th-salary run only.
            If funcaoFuncionario.DecimoTerceiro IsNot Nothing AndAlso ((funcaoFuncionario.DecimoTerceiro.ToString = "Não" Or funcaoFuncionario.DecimoTerceiro.ToString = "N") And TipoCalc = "D") Then
                Return True
            End If
        End If
        If Convert.ToString(funcionarioAtual.Calcular) = "N" Then

            Return True
        End If
        If funcaoFuncionario IsNot Nothing Then
            If TipoCalc = "D" Then
                ' In 13th-salary runs, provimento 3 functions whose CargoPolitico is not 6 are
                ' blocked, except in companies 28, 61, 39 and 43.
                If funcaoFuncionario.Provimento = "3" And funcaoFuncionario.CargoPolitico <> "6" And ([Shared].Empresa <> 28 And [Shared].Empresa <> 61 And [Shared].Empresa <> 39 And [Shared].Empresa <> 43) Then
                    Return True

                ElseIf ([Shared].Empresa And funcaoFuncionario.Provimento = "3" And funcaoFuncionario.CargoPolitico = "3") Then
                    ' Returning here skips the CalcularAfastado check below.
                    Return False
                End If
            End If
        Else
            If funcionarioAtual.Atividade <> 1 Then 'Nova rotina for atividade estar transformando em 1 sempre que volta para trabalho. Assim o pagamento do retroativo é feito ao mesmo tempo
                MsgBox("Não foi encontrada a função do funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Nome & ", o calculo não sera efetuado!", MsgBoxStyle.Critical)
                Return True
            End If
        End If
        ' An employee on leave whose function allows calculation is still blocked when
        ' CalcularAfastado is "N".
        If funcionarioAtual.Atividade = 2 And Convert.ToString(funcionarioAtual.CalcularAfastado) = "N" Then
            Return True
        End If
        Return False


    End Function


End Class

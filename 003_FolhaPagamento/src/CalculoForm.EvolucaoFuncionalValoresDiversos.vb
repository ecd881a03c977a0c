' Adds two payroll item calculations to the calculation form. Both work through form-level state
' such as Total, Horas, fxSal, ANO_TRAB, TRABALHOU and TipoCalc, and hand the result to Grava12.
' EvolucaoFuncional first calls ADIC_VALOR_EVOLUCAOFUNCIONAL, which runs TEMPO_SERVICO and picks
' the salary band fxSal from the function's service-year thresholds. It then prices the gap
' between that band's progression value and the employee's pay, prorates it by days worked and
' records it. RescisaoValoresDiversos builds a termination value from the previous year's stored
' results, taking the latest, average or highest entry as the item's setting says. Problems are
' counted in InconsistenciaCalculo and written to calculoTextBox instead of being thrown.
Imports Business
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.XtraMessageBox
Imports System.Linq
Imports DevExpress.XtraEditors.Repository
Imports Stimulsoft.Report

Partial Public Class CalculoForm
    Inherits Form

#Region "PROPRIEDADES"

#End Region

#Region "PONTO Mapa de Pontos"

    ''' <summary>
    ''' Returns False only when the chosen band has no progression record. Every other path returns
    ''' True, including the paths where the function does not use evolution or the company setting
    ''' differs; on those paths nothing is recorded.
    ''' </summary>
    Public Function EvolucaoFuncional(funcionarioAtual As Funcionario, itemAtual As Item)

        Dim Desat As String = ""
        Base = 0
        Total = 0

        Horas = 0

        Dim funcaoAtual As Funcao = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault

        If funcaoAtual.EvolucaoFuncional = "S" Then

            If [Shared].Empresa = Empresas.ZenreLio Then

                Total = 0
                ' Must run before fxSal is read, because it sets FxIni and picks fxSal by service
                ' years.
                ADIC_VALOR_EVOLUCAOFUNCIONAL(funcionarioAtual, itemAtual)

                ' A blank or zero band means there is no progression step yet, so nothing is
                ' recorded and the calculation still counts as successful.
                If Trim(fxSal) = "" Then fxSal = "0"
                If fxSal = "0" Then Return True

                Dim progressao As ProgressaoHorizontal = New ProgressaoHorizontalBusiness().Get(fxSal)

                If progressao Is Nothing Then
                    InconsistenciaCalculo += 1
                    calculoTextBox.Text += vbCrLf & "Faixa salarial " & fxSal & " que está cadastrada na função " & funcaoAtual.Codigo & " - " & funcaoAtual.Descricao & ", não esta cadastrada como Progressão Horizontal! Verifique se a função atual deve mesmo calcular evolução funcional." & vbCrLf
                    Return False
                End If

                If TipoCalc <> "D" And (funcionarioAtual.Atividade = 2 Or LicencaMaternidade = "S") Then 'Somente Mensal

                    If funcionarioAtual.TipoSalario <> "5" Then
                        ' Daily difference times days worked. For example, band 3000, salary 2400
                        ' and TRABALHOU 15 give (600 / 30) * 15 = 300. Desat marks the amount as
                        ' already prorated so the later proration step skips it.
                        Total = ((progressao.Valor - funcionarioAtual.Salario) / 30) * (TRABALHOU)
                        valorTrab = Total

                        Desat = "S"
                    Else


                        ' The difference per hour is multiplied by the hours of the table-code
                        ' "10" entry in the current monthly calculation.
                        Dim oCalculo = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, Nothing, True, True, 0, 0, 0, Nothing, Nothing)
                        Dim calculo10 = oCalculo.FirstOrDefault(Function(x) x.CodigoTabela = "10")

                        If calculo10 IsNot Nothing Then
                            Total = progressao.Valor * calculo10.Horas - (funcionarioAtual.Salario * calculo10.Horas)
                        Else

                            If LicencaMaternidade = "S" Then

                                'Não achou na Tabela de Calúculo vai procurar na Tabela de Maternidade

                                Dim oMaternidade = New SalarioMaternidadeBusiness().Get(funcionarioAtual.Codigo, Nothing, True, True)
                                Dim calculoMaternidade = oMaternidade.FirstOrDefault(Function(x) x.CodigoTabela = "10")

                                If calculoMaternidade IsNot Nothing Then
                                    Total = (progressao.Valor * calculoMaternidade.Horas) - (funcionarioAtual.Salario * calculoMaternidade.Horas)
                                End If
                            End If

                        End If

                        ' valorTrab keeps the full-month difference before Total is cut down to
                        ' the days worked.
                        valorTrab = Total
                        Total = (Total / 30) * TRABALHOU


                        Desat = "S"
                    End If


                Else
                    If funcionarioAtual.TipoSalario = "5" Then

                        Dim horsTrab As Nullable(Of Decimal)

                        ' Termination runs take the hours from the termination calculation instead
                        ' of the monthly one.
                        If TipoCalc <> "REC" Then

                            Dim oCalculo = New CalculoBusiness().GetCalculoMensal(funcionarioAtual.Codigo, Nothing, True, True, 0, 0, 0, Nothing, Nothing)
                            Dim calculo10 = oCalculo.FirstOrDefault(Function(x) x.CodigoTabela = "10")
                            If calculo10 IsNot Nothing Then horsTrab = calculo10.Horas

                        Else

                            Dim oCalculo = New CalculoBusiness().GetCalculoRescisorio(funcionarioAtual.Codigo, Nothing)
                            Dim calculo10 = oCalculo.FirstOrDefault(Function(x) x.CodigoTabela = "10")
                            If calculo10 IsNot Nothing Then horsTrab = calculo10.Horas

                        End If

                        ' Here the base is the value of the function's starting band FxIni, set by
                        ' ADIC_VALOR_EVOLUCAOFUNCIONAL, not the employee's salary. The stored
                        ' string is converted with CDbl below.
                        Dim vrSal As String = faixaSalarialList.FirstOrDefault(Function(x) x.Codigo = FxIni).Valor

                        If horsTrab IsNot Nothing AndAlso horsTrab > 0 Then

                            Total = (progressao.Valor * horsTrab) - (CDbl(vrSal) * horsTrab)

                        Else
                            ' Without positive hours Total stays 0 and the problem is logged, but
                            ' the flow still reaches Grava12.
                            InconsistenciaCalculo += 1
                            calculoTextBox.Text += vbCrLf & "Não há item salário hora calculado para o funcionário " & funcionarioAtual.Codigo & "-" & funcionarioAtual.Digito & "." & vbCrLf
                        End If
                    Else
                        ' Full monthly difference, prorated below when fewer than 30 days were
                        ' worked.
                        Total = (progressao.Valor - funcionarioAtual.Salario)
                    End If
                End If

                ' Prorates amounts not already prorated. For example, a 600 difference with
                ' TRABALHOU 20 becomes 400, while a 30-day month is left unchanged.
                If TipoCalc <> "D" And TRABALHOU <> 30 And Desat = "" Then
                    Total = (Total / 30) * TRABALHOU
                End If

                If TipoCalc = "REC" And [Shared].Empresa <> Empresas.ZenreLio Then
                    Total = (Total / 30) * TRABALHOU
                End If


                ' The quantity kept with the item is the ANO_TRAB value, not a count of hours.
                Horas = ANO_TRAB 'Horas
                Total = Total

                ' Horas and Total must hold their final values before this call.
                Grava12(funcionarioAtual, itemAtual)

                Return True

            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Sets FxIni to the function's starting band. It then picks fxSal from the ten year thresholds
    ''' PHANO1 to PHANO10 and the bands PHFX1 to PHFX10, using the ANO_TRAB value read after
    ''' TEMPO_SERVICO.
    ''' </summary>
    Public Sub ADIC_VALOR_EVOLUCAOFUNCIONAL(funcionarioAtual As Funcionario, itemAtual As Item)
        Dim fxTMP As String
        Dim DataFim As Date

        fxTMP = fxSal

        Dim funcaoAtual As Funcao = funcaoList.Where(Function(x) x.Codigo = CodFuncao).FirstOrDefault
        FxIni = funcaoAtual.FaixaInicial

        If [Shared].Empresa = Empresas.ZenreLio Then 'Começo da Evolução Funcional

            ' Staff admitted before the cutoff count service from the cutoff, and everyone else
            ' from admission. DataFim is set only for ZenreLio.
            If funcionarioAtual.DataAdmissao < DateSerial(2009, 7, 9) Then
                DataFim = DateSerial(2009, 7, 9)
            Else
                DataFim = funcionarioAtual.DataAdmissao
            End If
        End If


        ' For any other company setting, DataFim is passed with its default value.
        TEMPO_SERVICO(funcionarioAtual, itemAtual, DataFim, "")

        ' Each check below can overwrite fxSal, so the last matching interval wins. Service below
        ' PHANO1 gets PHFX1, and service between PHANOn and the next threshold gets the next band.
        ' For example, PHANO1 5, PHANO2 10 and ANO_TRAB 7 give PHFX2. If nothing matches, fxSal
        ' keeps the value it had on entry.
        If funcaoAtual.PHANO1 IsNot Nothing AndAlso funcaoAtual.PHANO1 <> 0 Then
            If ANO_TRAB < funcaoAtual.PHANO1 Then : fxSal = funcaoAtual.PHFX1 : End If

        End If

        If funcaoAtual.PHANO1 IsNot Nothing AndAlso funcaoAtual.PHANO1 <> 0 Then

            If ANO_TRAB >= funcaoAtual.PHANO1 And ANO_TRAB < funcaoAtual.PHANO2 Then : fxSal = funcaoAtual.PHFX2 : End If
        End If

        If funcaoAtual.PHANO2 IsNot Nothing AndAlso funcaoAtual.PHANO2 <> 0 Then
            If ANO_TRAB >= funcaoAtual.PHANO2 And ANO_TRAB < funcaoAtual.PHANO3 Then : fxSal = funcaoAtual.PHFX3 : End If
        End If

        If funcaoAtual.PHANO3 IsNot Nothing AndAlso funcaoAtual.PHANO3 <> 0 Then
            If ANO_TRAB >= funcaoAtual.PHANO3 And ANO_TRAB < funcaoAtual.PHANO4 Then : fxSal = funcaoAtual.PHFX4 : End If
        End If

        If funcaoAtual.PHANO4 IsNot Nothing AndAlso funcaoAtual.PHANO4 <> 0 Then
            If ANO_TRAB >= funcaoAtual.PHANO4 And ANO_TRAB < funcaoAtual.PHANO5 Then : fxSal = funcaoAtual.PHFX5 : End If
        End If

        If funcaoAtual.PHANO5 IsNot Nothing AndAlso funcaoAtual.PHANO5 <> 0 Then
            If ANO_TRAB >= funcaoAtual.PHANO5 And ANO_TRAB < funcaoAtual.PHANO6 Then : fxSal = funcaoAtual.PHFX6 : End If

        End If

        If funcaoAtual.PHANO6 IsNot Nothing AndAlso funcaoAtual.PHANO6 <> 0 Then

            If ANO_TRAB >= funcaoAtual.PHANO6 And ANO_TRAB < funcaoAtual.PHANO7 Then : fxSal = funcaoAtual.PHFX7 : End If
        End If

        If funcaoAtual.PHANO7 IsNot Nothing AndAlso funcaoAtual.PHANO7 <> 0 Then

            If ANO_TRAB >= funcaoAtual.PHANO7 And ANO_TRAB < funcaoAtual.PHANO8 Then : fxSal = funcaoAtual.PHFX8 : End If
        End If

        If funcaoAtual.PHANO8 IsNot Nothing AndAlso funcaoAtual.PHANO8 <> 0 Then

            If ANO_TRAB >= funcaoAtual.PHANO8 And ANO_TRAB < funcaoAtual.PHANO9 Then : fxSal = funcaoAtual.PHFX9 : End If
        End If

        If funcaoAtual.PHANO9 IsNot Nothing AndAlso funcaoAtual.PHANO9 <> 0 Then
            ' When PHANO10 is Nothing the nullable comparison is not True, so service beyond
            ' PHANO9 selects no band here.
            If ANO_TRAB >= funcaoAtual.PHANO9 And ANO_TRAB < funcaoAtual.PHANO10 Then : fxSal = funcaoAtual.PHFX10 : End If
        End If



    End Sub

#End Region

#Region "RESCISAO 13"

    ''' <summary>
    ''' Values a termination item from the stored annual results of the year before the demission
    ''' year, limited to the listed table codes. Horas and Total are reset first so nothing from an
    ''' earlier item carries over.
    ''' </summary>
    Public Sub RescisaoValoresDiversos(funcionarioAtual As Funcionario, itemAtual As Item)

        Horas = 0
        Total = 0

        Dim i As Integer = 0
        Dim oCalculoBD = New CalculoBusiness().GetCalculoAnual(funcionarioAtual.Codigo, Nothing)
        Dim oCalculos = From c In oCalculoBD Where (c.Ano = Year(DateAdd(DateInterval.Year, -1, funcionarioAtual.DataDemissao.Value))) AndAlso (c.CodigoTabela = "2" Or c.CodigoTabela = "19" Or c.CodigoTabela = "35" Or c.CodigoTabela = "36" Or c.CodigoTabela = "37" Or c.CodigoTabela = "40" Or c.CodigoTabela = "55")

        Dim oCalculoList = oCalculos.ToList

        If oCalculoList.Count > 0 Then

            ' The divisor for averaging is the demission month number, not the count of records.
            ' For example, sums of 1200 with demission in March give 400.
            i = Month(funcionarioAtual.DataDemissao)

            If itemAtual.CalculaAfastado = "Último Salário" Then 'Maior Mês

                ' After the year filter all records share one year, so this picks the latest
                ' month.
                Dim ultimoCalculo = oCalculoList.OrderByDescending(Function(x) x.Ano).ThenByDescending(Function(x) x.Mes).FirstOrDefault

                If ultimoCalculo IsNot Nothing Then

                    Horas = ultimoCalculo.Horas
                    Total = ultimoCalculo.Valor

                End If
            End If


            If itemAtual.CalculaAfastado = "Valores Médio" Then 'Tudo Dividido por Mês/Funcionário

                Dim qtHoraTotal As Decimal = oCalculoList.Sum(Function(x) x.Horas)
                Dim valorTotal As Decimal = oCalculoList.Sum(Function(x) x.Valor)

                Horas = qtHoraTotal / i
                Total = valorTotal / i
            End If

            If itemAtual.CalculaAfastado = "Maior Valor" Then

                ' Only Total is set in this mode, so Horas stays 0.
                Total = oCalculoList.Max(Function(x) x.Valor)

            End If

            ' Nothing is recorded when there are no records, when the value is not positive, or
            ' when CalculaAfastado matches none of the three modes.
            If Total > 0 Then Grava12(funcionarioAtual, itemAtual)
        End If

    End Sub

#End Region

#Region "---PROPRIEDADES---"

#Region "VARIÁVEIS" 'Não Manipular o código que segue

#End Region

#End Region

End Class

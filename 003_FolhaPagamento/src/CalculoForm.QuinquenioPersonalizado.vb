' Adds two service-time routines to the payroll calculation form. The first counts five-year
' service blocks from prior employment periods and from the current admission date. It turns that
' count into a 5% per block addition over the base, which Grava12 records. The second works out
' whole years and leftover months of service up to the competence year and month. It first pushes
' the admission date forward by absence days. Both routines read the competence from
' Business.Shared.Ano and Mes and set form-level values (Horas, Total, ANO_TRAB, MES_TRAB, dia,
' mes, ano) rather than returning results.
Imports Business, System.Text
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports Business.SQL
Imports Microsoft.WindowsAPICodePack.Shell, System.Management
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.XtraPrinting
Partial Public Class CalculoForm
    Inherits Form

#Region "Gratificação de Belderia"

#End Region

#Region "Ferias"

#End Region
#Region "Personalização de Cliente"


#Region "SÃO JOAO BELDERIA"


    ''' <summary>
    ''' Counts blocks with two rules, sets Horas to the count, then needs BASE_DE_CALCULO to have
    ''' filled Base before Total is derived from it.
    ''' </summary>
    Public Sub Quinquenio_ZaldeMex(funcionarioAtual As Funcionario, itemAtual As Item)
        Dim adicionalSobrepoe As String

        ' Both counters run across every prior period, so days left over in one period's
        ' total_dias carry into the next.
        Dim totalQuinquenios As Long = 0
        Dim total_dias As Integer = 0
        Dim contador As Integer = 0
        Dim tempoAnteriorList = New TempoAnteriorBusiness().List(funcionarioAtual.Codigo)
        For Each tempoAnterior As TempoAnterior In tempoAnteriorList
            Dim dataInicio As Nullable(Of Date) = tempoAnterior.Inicio
            Dim dataFim As Nullable(Of Date) = tempoAnterior.Fim
            Dim matricula As Nullable(Of Integer) = tempoAnterior.Matricula
            Dim dataAte As Date = DateSerial(2005, 6, 1)
            ' A block that starts before 1 June 2005 counts only if it fits wholly inside the
            ' period and has fewer than 12 absence days. For example, a block from 2000-03-01 to
            ' 2005-02-28 with 15 absence days is skipped, but dataInicio still moves on.
            While dataInicio < dataAte AndAlso DateAdd("d", -1, DateAdd("yyyy", 5, dataInicio)) <= dataFim
                Dim fimBloco As Date = DateAdd("yyyy", 5, dataInicio)
                fimBloco = DateAdd("d", -1, fimBloco)
                Dim total_afastamento As Integer = 0
                Dim listAftAnt As Object = New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, dataInicio, fimBloco)
                For Each lAnt In listAftAnt
                    Dim inicio = lAnt.inicio
                    Dim retorno = lAnt.retorno
                    ' Absences are clipped to the block so days outside it are not charged to it.
                    If inicio < dataInicio Then inicio = dataInicio
                    If retorno > fimBloco Then retorno = fimBloco
                    total_afastamento += DateDiff("d", inicio, retorno)
                Next
                If total_afastamento < 12 Then totalQuinquenios += 1
                dataInicio = DateAdd("yyyy", 5, dataInicio)
            End While
            dataAte = dataFim
            ' From here, whole blocks before the period end are measured by worked days: every
            ' 1825 worked days add one block, and any surplus is kept.
            While DateAdd("yyyy", 5, dataInicio) < dataAte
                Dim dt As Nullable(Of Date) = dataInicio
                Dim fimBloco As Date = DateAdd("yyyy", 5, dataInicio)
                fimBloco = DateAdd("d", -1, fimBloco)
                Dim total_afastamento As Integer = 0
                Dim listAftAnt As Object = New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, dataInicio, fimBloco)
                For Each lAnt In listAftAnt
                    Dim inicio = lAnt.inicio
                    Dim retorno = lAnt.retorno
                    ' Days from the last return (or the block start) up to the next absence start
                    ' are counted as worked.
                    total_dias += DateDiff("d", dt, inicio)
                    dt = retorno
                Next
                ' The +1 counts the block's last day, fimBloco, as worked.
                total_dias += DateDiff("d", dt, fimBloco) + 1
                ' With no absences, a block from 2006-01-01 to 2010-12-31 gives 1826 days (2008 is
                ' a leap year), so one block counts and 1 day carries over.
                If total_dias >= 1825 Then
                    totalQuinquenios += 1
                    total_dias -= 1825
                End If
                dataInicio = DateAdd("yyyy", 5, dataInicio)
            End While
            ' The partial days after the last whole block, up to the period end, are added so they
            ' can finish a block together with the carry.
            If dataInicio < dataAte Then total_dias += DateDiff("d", dataInicio, dataAte)
            If total_dias >= 1825 Then
                totalQuinquenios += 1
                total_dias -= 1825
            End If
        Next
        contador += 1
        If contador = 1 Then
            ' contador is 1 here, so the admission pass always runs. total_dias is reset first,
            ' which drops any carry from the prior periods.
            Dim dataInicio As Nullable(Of Date) = funcionarioAtual.DataAdmissao
            Dim dataAte As Date = DateSerial(Business.Shared.Ano + 1, 12, 1)
            Dim matricula As Integer = funcionarioAtual.Codigo
            total_dias = 0
            Dim dataack As Date = DateSerial(2005, 6, 1)
            ' Same pre-2005 rule, starting at admission and bounded by 1 December of the year
            ' after the competence year.
            While dataInicio < dataack AndAlso dataInicio < dataAte
                Dim fimBloco As Date = DateAdd("yyyy", 5, dataInicio)
                fimBloco = DateAdd("d", -1, fimBloco)
                Dim total_afastamento As Integer = 0
                Dim listAftAnt As Object = New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, dataInicio, fimBloco)
                For Each lAnt In listAftAnt
                    Dim inicio = lAnt.inicio
                    Dim retorno = lAnt.retorno
                    If inicio < dataInicio Then inicio = dataInicio
                    If retorno > fimBloco Then retorno = fimBloco
                    total_afastamento += DateDiff("d", inicio, retorno)
                Next
                If total_afastamento < 12 Then totalQuinquenios += 1
                dataInicio = DateAdd("yyyy", 5, dataInicio)
            End While
            ' Last day of the competence month, e.g. Ano 2024 and Mes 2 give 2024-02-29.
            dataack = DateAdd("d", -1, DateAdd("m", 1, DateSerial(Business.Shared.Ano, Business.Shared.Mes, 1)))
            While DateAdd("yyyy", 5, dataInicio) < dataack
                Dim dt As Nullable(Of Date) = dataInicio
                Dim fimBloco As Date = DateAdd("yyyy", 5, dataInicio)
                fimBloco = DateAdd("d", -1, fimBloco)
                Dim total_afastamento As Integer = 0
                Dim listAftAnt As Object = New FaltasBusiness().ListFaltasTempoAnterior(funcionarioAtual.Codigo, dataInicio, fimBloco)
                For Each lAnt In listAftAnt
                    Dim inicio = lAnt.inicio
                    Dim retorno = lAnt.retorno
                    total_dias += DateDiff("d", dt, inicio)
                    dt = retorno
                Next
                total_dias += DateDiff("d", dt, fimBloco) + 1
                If total_dias >= 1825 Then
                    totalQuinquenios += 1
                    total_dias -= 1825
                End If
                dataInicio = DateAdd("yyyy", 5, dataInicio)
            End While
            total_dias += DateDiff("d", dataInicio, dataack)
            If total_dias >= 1825 Then
                totalQuinquenios += 1
                total_dias -= 1825
            End If
        End If

        adicionalSobrepoe = empresa.AdicionalSobrepoe
        Horas = totalQuinquenios
        BASE_DE_CALCULO(funcionarioAtual, itemAtual)
        Total = Base

        ' With "S" the 5% compounds, otherwise it is simple. For Base 1000 and 3 blocks,
        ' compounding gives 1157.625 and the simple form gives 1150.
        If adicionalSobrepoe = "S" Then
            For i As Long = 1 To totalQuinquenios
                Total += (Total * 5) / 100
            Next
        Else
            Total = Total + (((Total * totalQuinquenios) * 5) / 100)
        End If
        ' Only the addition is kept, so Total is 157.625 or 150 in that example.
        Total = Total - Base

        Grava12(funcionarioAtual, itemAtual)
    End Sub
#End Region

#End Region
    ''' <summary>
    ''' Sets ANO_TRAB and MES_TRAB. It changes funcionarioAtual.DataAdmissao for the calculation and
    ''' puts the original back at the end.
    ''' </summary>
    Public Sub TempoServicoQuinquenioValbetix(funcionarioAtual As Funcionario)
        Dim dataAd As Nullable(Of Date) = funcionarioAtual.DataAdmissao
        dia = Day(funcionarioAtual.DataAdmissao)
        mes = Month(funcionarioAtual.DataAdmissao)
        ano = Year(funcionarioAtual.DataAdmissao)
        Dim afastamentoListFiltrada = afastamentoList.Where(Function(a) a.Codigo = funcionarioAtual.Codigo).ToList
        Dim contador As Integer
        For Each afastamento As Afastamento In afastamentoListFiltrada
            contador = 0
            ' Absence length in days is the gap between start and return.
            If IsDate(afastamento.Inicio) And IsDate(afastamento.Retorno) Then
                Dim diferenca As Long = DateDiff("d", afastamento.Inicio, afastamento.Retorno)
                If afastamento.AdicionalTempoServico = 2 Then
                    ' Reads the return date's text as dd/mm/yyyy. The new date is that return plus
                    ' the absence length, and DateSerial rolls extra days into later months.
                    Dim vDe = Mid(afastamento.Retorno, 1, 2), vAte = Mid(afastamento.Retorno, 4, 2), vAno = Mid(afastamento.Retorno, 7, 4)
                    funcionarioAtual.DataAdmissao = DateSerial(vAno, vAte, vDe + diferenca)
                ElseIf afastamento.AdicionalTempoServico = 1 Then
                    ' Shifts the current, already shifted, admission date, so several type 1
                    ' absences add up.
                    funcionarioAtual.DataAdmissao = DateSerial(ano, mes, dia + diferenca)
                End If
                dia = Day(funcionarioAtual.DataAdmissao)
                mes = Month(funcionarioAtual.DataAdmissao)
                ano = Year(funcionarioAtual.DataAdmissao)
            End If
        Next

        dia = Day(funcionarioAtual.DataAdmissao)
        mes = Month(funcionarioAtual.DataAdmissao)
        ano = Year(funcionarioAtual.DataAdmissao)
        Dim anoNow As Integer = Business.Shared.Ano
        Dim mesNow As Integer = Business.Shared.Mes

        ' Day of month is ignored. For example, admission in March 2015 and a January 2024
        ' competence give 9 years, cut to 8 years and 12 - 3 + 1 = 10 months.
        ANO_TRAB = anoNow - ano
        If mes <= mesNow Then
            MES_TRAB = (mesNow - mes)
        Else
            ' ANO_TRAB is kept from going below zero.
            If ANO_TRAB > 0 Then
                ANO_TRAB -= 1
            End If
            MES_TRAB = (12 - mes)
            MES_TRAB += mesNow
        End If
        ' Restores the admission date and clears the shared day, month and year fields so later
        ' routines do not see the shifted values.
        funcionarioAtual.DataAdmissao = dataAd
        dia = 0
        mes = 0
        ano = 0
    End Sub

End Class

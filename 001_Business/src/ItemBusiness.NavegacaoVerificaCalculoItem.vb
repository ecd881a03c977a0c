Imports System.Linq
Imports Dapper

Imports System.Data.SqlClient
Imports System.Collections.Generic

Partial Public Class ItemBusiness
    Inherits Business.Connection

    ''' <summary>
    ''' Reads item records from AFPAI03 for the competency held in [Shared].Empresa, Firma, Ano and
    ''' Mes, and counts the calculation rows that refer to an item. GetFirst, GetNext and
    ''' GetPrevious step through items in CODVENDES order. Callers start with GetFirst and then pass
    ''' the returned Codigo back in to move one step forward or back. The Verifica functions return
    ''' row counts from AFPAI03, AFPAI12 and AFPAI16 for callers to compare with zero. Every method
    ''' catches its own exceptions, shows a message box and returns Nothing or 1 instead of
    ''' throwing, so a failure looks like an empty result or like one found row.
    ''' </summary>
    Public Function GetFirst() As Model.Item
        Try
            Dim obj As Model.Item = banco.Query(Of Model.Item)("SELECT CODVENDES AS Codigo, Prioridade, DESDET, DESRES, Natureza, CODTAB, natRubr, TipoVerba, Ativo, GeraAudesp, LANC, GERAL, ANIV_CALC, OPCAO13, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, Admissao, jan_fev, horas_mes13, nov_dez, valorintegral, OcultoHollerith, CalculaLicencaMaternidade, UnificaLicencaMaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, AuxDoencaAcidTrabalho, Transparencia, TransparenciaBruto, MargemCons, MargemComp, Atuarial, RecalcularBP, Recalcular, Siope, SalarioBase, ProporcionalFeriasLicencaPremio, INCINSS, incrpps, INCFGTS, INCIRRF, REMUN, TetoConstitucional, Rescisao, CodIncSIND, codIncPisPasep, VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, CALC_AFASTADO, Proporcional, BaseSalarioMinimo, BaseAnterior, BaseCargoEfetivo, BREMUN, Receita, CancelaEmpenho, RECEITA, CLASSIFICA, Observacao, ItemSistema, IncorporarSB, NaoCalcula12,eConsignadoBanco,ItemPensao FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CODVENDES ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault

            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the item with the smallest CODVENDES strictly greater than codigo in the current
    ''' competency, or Nothing when codigo is already the last one. Because the comparison is by
    ''' value, a codigo that no longer exists still finds its successor.
    ''' </summary>
    Public Function GetNext(ByVal codigo As Integer) As Model.Item
        Try
            ' FirstOrDefault over the ascending ORDER BY keeps only the nearest higher code. With
            ' codes 3, 7 and 9 and codigo = 7, the result is item 9; with codigo = 9 it is
            ' Nothing.
            Dim obj As Model.Item = banco.Query(Of Model.Item)("SELECT CODVENDES AS Codigo, Prioridade, DESDET, DESRES, Natureza, CODTAB, natRubr, TipoVerba, Ativo, GeraAudesp, LANC, GERAL, ANIV_CALC, OPCAO13, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, Admissao, jan_fev, horas_mes13, nov_dez, valorintegral, OcultoHollerith, CalculaLicencaMaternidade, UnificaLicencaMaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, AuxDoencaAcidTrabalho, Transparencia, TransparenciaBruto, MargemCons, MargemComp, Atuarial, RecalcularBP, Recalcular, Siope, SalarioBase, ProporcionalFeriasLicencaPremio, INCINSS, incrpps, INCFGTS, INCIRRF, REMUN, TetoConstitucional, Rescisao, CodIncSIND, codIncPisPasep, VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, CALC_AFASTADO, Proporcional, BaseSalarioMinimo, BaseAnterior, BaseCargoEfetivo, BREMUN, Receita, CancelaEmpenho, RECEITA, CLASSIFICA, Observacao, ItemSistema, IncorporarSB, NaoCalcula12,eConsignadoBanco,ItemPensao FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES > @Codigo ORDER BY CODVENDES ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Mirror of GetNext: it returns the nearest lower CODVENDES in the current competency, or
    ''' Nothing at the first item.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As Integer) As Model.Item
        Try
            ' The DESC order is what makes FirstOrDefault pick the closest lower code. With codes
            ' 3, 7 and 9 and codigo = 7, it returns 3 and not the lowest code overall.
            Dim obj As Model.Item = banco.Query(Of Model.Item)("SELECT CODVENDES AS Codigo, Prioridade, DESDET, DESRES, Natureza, CODTAB, natRubr, TipoVerba, Ativo, GeraAudesp, LANC, GERAL, ANIV_CALC, OPCAO13, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, Admissao, jan_fev, horas_mes13, nov_dez, valorintegral, OcultoHollerith, CalculaLicencaMaternidade, UnificaLicencaMaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, AuxDoencaAcidTrabalho, Transparencia, TransparenciaBruto, MargemCons, MargemComp, Atuarial, RecalcularBP, Recalcular, Siope, SalarioBase, ProporcionalFeriasLicencaPremio, INCINSS, incrpps, INCFGTS, INCIRRF, REMUN, TetoConstitucional, Rescisao, CodIncSIND, codIncPisPasep, VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, CALC_AFASTADO, Proporcional, BaseSalarioMinimo, BaseAnterior, BaseCargoEfetivo, BREMUN, Receita, CancelaEmpenho, RECEITA, CLASSIFICA, Observacao, ItemSistema, IncorporarSB, NaoCalcula12,eConsignadoBanco,ItemPensao FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES < @Codigo ORDER BY CODVENDES DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault

            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Loads one item by exact code in the current competency and returns Nothing when there is no
    ''' row for it.
    ''' </summary>
    Public Function GetItem(ByVal codigo As Integer) As Model.Item
        Try
            ' CODTAB is selected twice, once under its own name and once as CodigoTabela, so both
            ' Model.Item properties are filled. The navigation queries fill only CODTAB.
            Dim obj As Model.Item = banco.Query(Of Model.Item)("SELECT CODVENDES AS Codigo, Prioridade, DESDET, DESRES, Natureza, CODTAB, CODTAB AS CodigoTabela, natRubr, TipoVerba, Ativo, GeraAudesp, LANC, GERAL, ANIV_CALC, OPCAO13, ANIV_VINCULO_01, ANIV_VINCULO_02, ANIV_VINCULO_03, Admissao, jan_fev, horas_mes13, nov_dez, valorintegral, OcultoHollerith, CalculaLicencaMaternidade, UnificaLicencaMaternidade, propts, CalculaAuxilioDoenca, UnificaAuxilioDoenca, AuxDoencaAcidTrabalho, Transparencia, TransparenciaBruto, MargemCons, MargemComp, Atuarial, RecalcularBP, Recalcular, Siope, SalarioBase, ProporcionalFeriasLicencaPremio, INCINSS, incrpps, INCFGTS, INCIRRF, REMUN, TetoConstitucional, Rescisao, CodIncSIND, codIncPisPasep, VARIAVEL, VariavelFerias, VariavelLP, SalarioMaternidade, CALC_AFASTADO, Proporcional, BaseSalarioMinimo, BaseAnterior, BaseCargoEfetivo, BREMUN, Receita, CancelaEmpenho, RECEITA, CLASSIFICA, Observacao, ItemSistema, IncorporarSB, NaoCalcula12,eConsignadoBanco,ItemPensao FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @Codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault

            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds a report list. Sqlano is placed straight after "AND", so it must be a complete
    ''' condition without a leading AND. SqlAtivo, SqlFiltros and SqlIncidencias follow it and must
    ''' each start with their own AND, or be empty. Year and month filtering comes only from these
    ''' fragments, because only Empresa and Firma are bound as parameters.
    ''' </summary>
    Public Function ItemRelatorioList(ByVal Sqlano As String, ByVal SqlAtivo As String, ByVal SqlFiltros As String, ByVal SqlIncidencias As String) As List(Of Model.Item)
        Try

            ' The inner query groups rows by code, priority and descriptions, and uses MAX over
            ' the CASE translations to turn S/N and the VARIAVEL letters into labels, giving one
            ' row per group. The outer query then joins CODTAB with its description from
            ' FolhaAuxiliar's CodigoTabela. Under SQL Server's default null concatenation, a code
            ' with no description row yields a NULL CODTAB.
            Dim obj As List(Of Model.Item) = banco.Query(Of Model.Item)("SELECT DISTINCT CODIGO, CAST (PRIORIDADE AS INT) AS PRIORIDADE, DESDET, DESRES, INCINSS, INCRPPS, INCFGTS, INCIRRF, VARIAVEL, BREMUN, RECEITA, CODTAB + ' - ' + " & "( SELECT TOP 1 C.DESCRICAO FROM [FolhaAuxiliar].[dbo].CodigoTabela C WHERE C.CODIGO = T1.CODTAB ) AS CODTAB FROM ( SELECT A3.CODVENDES AS Codigo, A3.Prioridade, A3.DESDET, A3.DESRES, MAX ( CASE A3.INCINSS WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END ) AS INCINSS, MAX ( CASE A3.incrpps WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END ) AS incrpps, MAX ( CASE A3.INCFGTS WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END ) AS INCFGTS, MAX ( CASE A3.INCIRRF WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END ) AS INCIRRF, MAX ( CASE A3.VARIAVEL WHEN 'H' THEN 'Horas Média (Ano Corrente)' WHEN 'V' THEN 'Valores Médio' WHEN 'C' THEN 'Valor Seco' WHEN 'U' THEN 'Último Salário' WHEN 'P' THEN 'Proporcional' WHEN 'A' THEN 'Atual/Proporcional' WHEN 'M' THEN 'Maternidade' WHEN 'B' THEN 'Substituição' WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' WHEN 'F' THEN 'Horas Média * Faixa Salarial' ELSE '' END ) AS VARIAVEL, MAX ( CASE A3.BREMUN WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END ) AS BREMUN, MAX (A3.CODTAB) AS CODTAB, MAX (RECEITA) AS Receita FROM AFPAI03 A3 WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND " & "" & Sqlano & " " & SqlAtivo & " " & SqlFiltros & " " & SqlIncidencias & " GROUP BY A3.CODVENDES, A3.Prioridade, A3.DESDET, A3.DESRES ) AS T1", New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma}).ToList
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI03 rows in competencies strictly after the current one for this Empresa and
    ''' Firma. For current month 11, it counts month 12 of the same year and every month of later
    ''' years.
    ''' </summary>
    Public Function VerificaItemCompetencia() As Integer
        Try

            ' The values are concatenated into the SQL text rather than bound as parameters. The
            ' OR splits the comparison so that a later year matches regardless of its month.
            Dim i As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI03 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ((ANO > " & [Shared].Ano & ") OR ( ANO = " & [Shared].Ano & " AND MES > " & [Shared].Mes & " ))").SingleOrDefault
            Return i
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' On failure it returns 1, the same as one found row, so callers that check for a
            ' non-zero result act as if later records exist.
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' Counts AFPAI12 rows for an item. AnoMesAtual = False counts them across all periods.
    ''' Otherwise, a non-zero TipoCalculo restricts the count to the current month and that
    ''' calculation type, and zero restricts it to the current month only. If AnoMesAtual is
    ''' Nothing, Not Nothing is Nothing, which If treats as false, so the call takes the
    ''' current-month branches.
    ''' </summary>
    Public Function VerificaCalculoMensalItem(ByVal item As Integer, Optional AnoMesAtual As Boolean? = False, Optional TipoCalculo As Integer? = 0) As Integer
        Try
            Dim i As Integer
            If Not AnoMesAtual Then
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CODVENDES = " & item).SingleOrDefault
            ElseIf TipoCalculo Then
                ' The join with Movimento on movement, year and month is needed because the
                ' calculation type lives on Movimento and not on AFPAI12.
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 A12 INNER JOIN Movimento MV ON MV.Movto = A12.MOVTO AND MV.Ano = A12.ANO AND Mv.Mes = A12.MES WHERE A12.CODEMP = " & [Shared].Empresa & " AND A12.CODFIRMA = " & [Shared].Firma & " AND A12.CODVENDES = " & item & " AND A12.Ano = " & [Shared].Ano & " AND A12.Mes = " & [Shared].Mes & " AND MV.IDTipoCalculo = " & TipoCalculo).SingleOrDefault
            Else
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CODVENDES = " & item & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes).SingleOrDefault
            End If
            Return i
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' Same three-way choice as VerificaCalculoMensalItem, but with non-nullable arguments and an
    ''' explicit Ano and Mes instead of the shared competency. A TipoCalculo of 0 means no
    ''' calculation-type filter.
    ''' </summary>
    Public Function VerificaCalculoMensalItemManutencao(ByVal item As Integer, ByVal AnoMesAtual As Boolean, ByVal TipoCalculo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Integer
        Try
            Dim i As Integer
            If Not AnoMesAtual Then
                ' When AnoMesAtual is False, the Ano and Mes arguments are ignored and every
                ' period for the item is counted.
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CODVENDES = " & item & "").SingleOrDefault
            ElseIf Not TipoCalculo = 0 Then
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 A12 INNER JOIN Movimento MV ON MV.Movto = A12.MOVTO AND MV.Ano = A12.ANO AND Mv.Mes = A12.MES WHERE A12.CODEMP = " & [Shared].Empresa & " AND A12.CODFIRMA = " & [Shared].Firma & " AND A12.CODVENDES = " & item & " AND A12.Ano = " & Ano & " AND A12.Mes = " & Mes & " AND MV.IDTipoCalculo = " & TipoCalculo & "").SingleOrDefault
            Else
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CODVENDES = " & item & " AND ANO = " & Ano & " AND MES = " & Mes & "").SingleOrDefault
            End If
            Return i
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' Counts AFPAI12 rows for the item from the given month onward, that month included. With Mes
    ''' = 4, month 4 of Ano counts, unlike VerificaItemCompetencia, which uses a strict greater-than
    ''' on the month.
    ''' </summary>
    Public Function VerificaCalculoMensalItemInativar(ByVal item As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Integer
        Try

            Dim i As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI12 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ((ANO > " & Ano & ") OR ( ANO = " & Ano & " AND MES >= " & Mes & " )) AND CODVENDES = " & item & "").SingleOrDefault
            Return i
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Same branching as VerificaCalculoMensalItem, applied to AFPAI16. Here the AnoMesAtual =
    ''' False branch is still limited to the current year.
    ''' </summary>
    Public Function VerificaCalculo13Item(ByVal item As Integer, Optional AnoMesAtual As Boolean? = False, Optional TipoCalculo As Integer? = 0) As Integer
        Try
            Dim i As Integer
            If Not AnoMesAtual Then
                ' The restriction is by year only, so every month of [Shared].Ano counts, while
                ' other years are excluded.
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI16 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND Ano = " & [Shared].Ano & " AND CODVENDES = " & item).SingleOrDefault
            ElseIf TipoCalculo Then
                ' The join with Movimento supplies IDTipoCalculo, matching on movement, year and
                ' month as in the monthly version.
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI16 A16 INNER JOIN Movimento MV ON MV.Movto = A16.MOVTO AND MV.Ano = A16.ANO AND MV.Mes = A16.MES WHERE A16.CODEMP = " & [Shared].Empresa & " AND A16.CODFIRMA = " & [Shared].Firma & " AND A16.CODVENDES = " & item & " AND A16.Ano = " & [Shared].Ano & " AND A16.Mes = " & [Shared].Mes & " AND MV.IDTipoCalculo = " & TipoCalculo).SingleOrDefault
            Else
                i = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI16 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CODVENDES = " & item & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes).SingleOrDefault
            End If

            Return i
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            ' On failure it returns 1, so callers treat the item as already calculated.
            Return 1
        End Try

    End Function

End Class

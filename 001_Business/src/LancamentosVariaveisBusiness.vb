' Reads and writes each employee's variable entries for a period. The table is chosen by TipoCalc:
' "M" uses AFTAI10, "D" uses AFTWI10 and "REC" uses MOVREC. Most statements join AFPAI09 for the
' employee name, and the "M" ones also join AFPAI07 to drop rows whose ATIVID is 1. Most
' statements are scoped by the unqualified Empresa, Firma, Ano, Mes and Movimento values, so these
' must be set before calling; a few methods take their own Ano, Mes or Movimento, or read
' [Shared].Ano and [Shared].Mes instead. Getlast, GetFirst, GetNext and GetPrevious step through
' employees by CHAPA and return one item row of the chosen employee, while GetFuncionario and
' GetLancamento load all of that employee's items. In the navigation, insert, update and delete
' methods, a TipoCalc outside the three codes leaves queries at their empty starting value and
' turns writes into no-ops that return True.
Imports Dapper

Public Class LancamentosVariaveisBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the row that sorts first under CHAPA descending then CODVENDES ascending: the lowest
    ''' item code of the highest employee code in the current period and movement. With rows (10,5),
    ''' (12,3) and (12,8) as (CHAPA, CODVENDES) it returns (12,3). FirstOrDefault yields Nothing
    ''' when no row matches, so the New instance assigned first survives only when TipoCalc matches
    ''' none of the branches.
    ''' </summary>
    Public Function Getlast(ByVal TipoCalc As String) As LancamentosVariaveis
        Try
            Dim retorno As New LancamentosVariaveis
            If TipoCalc = "M" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTAI10 AF INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND A7.ATIVID <> 1 ORDER BY AF.CHAPA DESC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                ' Unlike the "M" branch, AFTWI10 is not joined to AFPAI07, so employees are
                ' returned whatever their ATIVID.
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTWI10 AF INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento ORDER BY AF.CHAPA DESC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then
                ' The MOVREC projection has no CODTAB, CompetenciaIni or CompetenciaFim columns,
                ' so those properties are not filled from this query.
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT M.CHAPA AS Codigo, M.DIGITO, A9.NOME, M.CODVENDES AS Item, M.HVENDES AS Horas, M.Valvendes AS Valor, M.TipoAto, M.NroAto, M.AnoAto, M.DataAto, M.OBS AS Observacao, M.ReferenciaItem FROM MOVREC M INNER JOIN AFPAI09 A9 ON A9.CODEMP = M.CODEMP AND A9.CODFIRMA = M.CODFIRMA AND A9.CHAPA = M.CHAPA WHERE M.CODEMP = @Empresa AND M.CODFIRMA = @Firma AND M.ANO = @Ano AND M.MES = @Mes AND M.MOVTO = @Movimento ORDER BY M.CHAPA DESC, M.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).FirstOrDefault
            End If
            Return retorno
        Catch ex As Exception
            ' Database and mapping exceptions are shown to the user here instead of propagating,
            ' so callers get Nothing both for "no row" and for "failed".
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of Getlast with CHAPA ascending, giving the lowest item code of the lowest employee
    ''' code. The optional codigo is used only for "REC", where it narrows the search to that one
    ''' employee so the call returns that employee's first item; the "M" and "D" branches ignore it.
    ''' </summary>
    Public Function GetFirst(ByVal TipoCalc As String, Optional codigo As Integer? = Nothing) As LancamentosVariaveis
        Try
            ' Stays empty unless the REC branch receives a codigo, so the SQL below then gets an
            ' empty fragment and no extra filter.
            Dim Where As String = ""
            Dim retorno As New LancamentosVariaveis
            If TipoCalc = "M" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTAI10 AF INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND A7.ATIVID <> 1 ORDER BY AF.CHAPA ASC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTWI10 AF INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento ORDER BY AF.CHAPA ASC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then

                If codigo.HasValue Then
                    ' codigo is a nullable Integer, so the appended text is its decimal digits;
                    ' codigo 42 gives "AND M.CHAPA = 42". The space before it comes from the end
                    ' of the preceding query text.
                    Where = "AND M.CHAPA = " & codigo
                End If
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT M.CHAPA AS Codigo, M.DIGITO, A9.NOME, M.CODVENDES AS Item, M.HVENDES AS Horas, M.Valvendes AS Valor, M.TipoAto, M.NroAto, M.AnoAto, M.DataAto, M.OBS AS Observacao, M.ReferenciaItem FROM MOVREC M INNER JOIN AFPAI09 A9 ON A9.CODEMP = M.CODEMP AND A9.CODFIRMA = M.CODFIRMA AND A9.CHAPA = M.CHAPA WHERE M.CODEMP = @Empresa AND M.CODFIRMA = @Firma AND M.ANO = @Ano AND M.MES = @Mes AND M.MOVTO = @Movimento " & Where & " ORDER BY M.CHAPA ASC, M.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).FirstOrDefault
            End If
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the next employee after codigo by filtering CHAPA &gt; codigo and sorting ascending,
    ''' then returns that employee's lowest item. Codes need not be contiguous: from 12, with
    ''' employees 10, 12, 15 and 20 present, it returns employee 15. Past the last employee the
    ''' query matches nothing, so Nothing marks the end of the list as well as a failure.
    ''' </summary>
    Public Function GetNext(ByVal codigo As Integer, ByVal TipoCalc As String) As LancamentosVariaveis
        Try
            Dim retorno As New LancamentosVariaveis
            If TipoCalc = "M" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTAI10 AF INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND A7.ATIVID <> 1 AND AF.CHAPA > @Codigo ORDER BY AF.CHAPA ASC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTWI10 AF INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND AF.CHAPA > @Codigo ORDER BY AF.CHAPA ASC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT M.CHAPA AS Codigo, M.DIGITO, A9.NOME, M.CODVENDES AS Item, M.HVENDES AS Horas, M.Valvendes AS Valor, M.TipoAto, M.NroAto, M.AnoAto, M.DataAto, M.OBS AS Observacao, M.ReferenciaItem FROM MOVREC M INNER JOIN AFPAI09 A9 ON A9.CODEMP = M.CODEMP AND A9.CODFIRMA = M.CODFIRMA AND A9.CHAPA = M.CHAPA WHERE M.CODEMP = @Empresa AND M.CODFIRMA = @Firma AND M.ANO = @Ano AND M.MES = @Mes AND M.MOVTO = @Movimento AND M.CHAPA > @Codigo ORDER BY M.CHAPA ASC, M.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).FirstOrDefault
            End If
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses CHAPA &lt; codigo sorted descending to reach the nearest lower employee code, while
    ''' CODVENDES stays ascending within it. The row returned is therefore that employee's lowest
    ''' item, the same shape GetNext gives. From 15, with employees 10, 12, 15 and 20, it returns
    ''' employee 12; from 10 it returns Nothing.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As Integer, ByVal TipoCalc As String) As LancamentosVariaveis
        Try
            Dim retorno As New LancamentosVariaveis
            If TipoCalc = "M" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTAI10 AF INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND A7.ATIVID <> 1 AND AF.CHAPA < @Codigo ORDER BY AF.CHAPA DESC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, A9.NOME, AF.CODVENDES AS Item, AF.HVENDES AS Horas, AF.Valvendes AS Valor, AF.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTWI10 AF INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND AF.CHAPA < @Codigo ORDER BY AF.CHAPA DESC, AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT M.CHAPA AS Codigo, M.DIGITO, A9.NOME, M.CODVENDES AS Item, M.HVENDES AS Horas, M.Valvendes AS Valor, M.TipoAto, M.NroAto, M.AnoAto, M.DataAto, M.OBS AS Observacao, M.ReferenciaItem FROM MOVREC M INNER JOIN AFPAI09 A9 ON A9.CODEMP = M.CODEMP AND A9.CODFIRMA = M.CODFIRMA AND A9.CHAPA = M.CHAPA WHERE M.CODEMP = @Empresa AND M.CODFIRMA = @Firma AND M.ANO = @Ano AND M.MES = @Mes AND M.MOVTO = @Movimento AND M.CHAPA < @Codigo ORDER BY M.CHAPA DESC, M.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).FirstOrDefault
            End If
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads every item row of one employee in the current period and movement, ordered by item
    ''' code. AFPAI03 supplies a display text built from the item code, " - " and DesDet, so item 15
    ''' reads "15 - " followed by its description. Rows whose item has no AFPAI03 entry for the same
    ''' year and month are dropped by the inner join. The employee name is not selected here, and a
    ''' failure returns Nothing rather than an empty list.
    ''' </summary>
    Public Function GetFuncionario(ByVal codigo As Integer, ByVal TipoCalc As String) As List(Of LancamentosVariaveis)
        Try
            Dim retorno As New List(Of LancamentosVariaveis)
            If TipoCalc = "M" Then
                ' CODTAB is taken from AFPAI03 rather than from AFTAI10. The employee filter is on
                ' A7.CHAPA, which the join keeps equal to AF.CHAPA.
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, AF.CODVENDES AS Item, CONVERT (VARCHAR(10), AF.CodVendes) + ' - ' + A3.DesDet AS DescricaoItem, AF.HVENDES AS Horas, AF.Valvendes AS Valor, A3.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTAI10 AF INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA INNER JOIN AFPAI03 A3 ON A3.CODEMP = AF.CODEMP AND A3.CODFIRMA = AF.CODFIRMA AND A3.ANO = AF.ANO AND A3.MES = AF.MES AND A3.CODVENDES = AF.CODVENDES WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND A7.ATIVID <> 1 AND A7.CHAPA = @Codigo ORDER BY AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList
            ElseIf TipoCalc = "D" Then
                ' Here CODTAB also comes from AFPAI03. With no AFPAI07 join, the employee filter
                ' is on AF.CHAPA and no ATIVID condition applies.
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, AF.DIGITO, AF.CODVENDES AS Item, CONVERT (VARCHAR(10), AF.CodVendes) + ' - ' + A3.DesDet AS DescricaoItem, AF.HVENDES AS Horas, AF.Valvendes AS Valor, A3.CODTAB, AF.CompetenciaIni, AF.CompetenciaFim, AF.TipoAto, AF.NroAto, AF.AnoAto, AF.DataAto, AF.OBS AS Observacao, AF.ReferenciaItem FROM AFTWI10 AF INNER JOIN AFPAI03 A3 ON A3.CODEMP = AF.CODEMP AND A3.CODFIRMA = AF.CODFIRMA AND A3.ANO = AF.ANO AND A3.MES = AF.MES AND A3.CODVENDES = AF.CODVENDES WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND AF.CHAPA = @Codigo ORDER BY AF.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList
            ElseIf TipoCalc = "REC" Then
                ' MOVREC rows carry no CODTAB or competence columns in this projection, and
                ' without AFPAI07 no ATIVID filter is applied.
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT M.CHAPA AS Codigo, M.DIGITO, M.CODVENDES AS Item, CONVERT (VARCHAR(10), M.CodVendes) + ' - ' + A3.DesDet AS DescricaoItem, M.HVENDES AS Horas, M.Valvendes AS Valor, M.TipoAto, M.NroAto, M.AnoAto, M.DataAto, M.OBS AS Observacao, M.ReferenciaItem FROM MOVREC M INNER JOIN AFPAI03 A3 ON A3.CODEMP = M.CODEMP AND A3.CODFIRMA = M.CODFIRMA AND A3.ANO = M.ANO AND A3.MES = M.MES AND A3.CODVENDES = M.CODVENDES WHERE M.CODEMP = @Empresa AND M.CODFIRMA = @Firma AND M.ANO = @Ano AND M.MES = @Mes AND M.MOVTO = @Movimento AND M.CHAPA = @Codigo ORDER BY M.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList
            End If
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao Listar Funcionário!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs an untyped query, so the result is a dynamic row with Nome and ATIVID properties. It is
    ''' Nothing when the employee has no AFPAI07 row for the current year and month. SingleOrDefault
    ''' throws if the join yields more than one row, which lands in the catch. The caller may
    ''' therefore receive a row object, Nothing or an empty string, and the return type is Object
    ''' because none is declared.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String)
        Try
            Dim retorno = banco.Query("SELECT A9.Nome, A7.ATIVID FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CHAPA = A9.CHAPA AND A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", vbCritical, "GetNome")
            Return ""
        End Try
    End Function

    Public Function Insert(lancamento As LancamentosVariaveis, ByVal TipoCalc As String, Optional ano As String = "", Optional mes As String = "") As Boolean
        Try
            If ano = "" Then
                ano = [Shared].Ano
            End If
            If mes = "" Then
                mes = [Shared].Mes
            End If
            ' Uses the invariant culture and a fixed pattern: four-digit year, month and day, a
            ' literal T, then 24-hour hours, minutes and seconds. The stamp therefore has the same
            ' text whatever the machine's regional settings.
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(lancamento)
            parametros.Add("AnoLancamento", ano)
            parametros.Add("MesLancamento", mes)
            ' Machine name, Usuario and the DataHora stamp record who wrote the row and when; only
            ' the "M" and "D" statements store them.
            parametros.Add("MaquinaLancamento", Environment.MachineName)
            parametros.Add("UsuarioLancamento", Usuario)
            parametros.Add("DataHoraLancamento", DataHora)
            If TipoCalc = "M" Then
                ' The column list and the VALUES list must stay in the same order. Here Obs comes
                ' right after CompetenciaFim, while the "D" statement places OBS after DataAto.
                banco.Execute("INSERT INTO AFTAI10 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab, CompetenciaIni, CompetenciaFim, " &
                              " Obs, TipoAto, NroAto, AnoAto, DataAto, MOVTO, MAQUINA, USUARIO, DATAHORA, ReferenciaItem ) VALUES " &
                              "( " & Empresa & ", " & Firma & ", @AnoLancamento, @MesLancamento, @Codigo, @DIGITO, @Item, @Horas, @Valor, @CODTAB, @CompetenciaIni, @CompetenciaFim, @Observacao, @TipoAto, @NroAto, @AnoAto, @DataAto, " & Movimento & ", @MaquinaLancamento, @UsuarioLancamento, @DataHoraLancamento, @ReferenciaItem )", parametros)
            ElseIf TipoCalc = "D" Then
                banco.Execute("INSERT INTO AFTWI10 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab, CompetenciaIni, CompetenciaFim, TipoAto, NroAto, AnoAto, DataAto, OBS, MOVTO, MAQUINA, USUARIO, DATAHORA, ReferenciaItem ) VALUES " &
                              "( " & Empresa & ", " & Firma & ", @AnoLancamento, @MesLancamento, @Codigo, @DIGITO, @Item, @Horas, @Valor, @CODTAB, @CompetenciaIni, @CompetenciaFim, @TipoAto, @NroAto, @AnoAto, @DataAto, @Observacao, " & Movimento & ", @MaquinaLancamento, @UsuarioLancamento, @DataHoraLancamento, @ReferenciaItem )", parametros)
            ElseIf TipoCalc = "REC" Then
                ' This branch binds lancamento directly, not parametros, and writes [Shared].Ano
                ' and [Shared].Mes as literals. The ano and mes arguments therefore have no effect
                ' for "REC", and no machine, user or timestamp is recorded.
                banco.Execute("Insert INTO MOVREC ( CODEMP, CODFIRMA, ano, mes, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, TipoAto, NroAto, AnoAto, DataAto, OBS, MOVTO, ReferenciaItem ) VALUES " &
                              "( " & Empresa & ", " & Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Codigo, @DIGITO, @Item, @Horas, @Valor, @TipoAto, @NroAto, @AnoAto, @DataAto, @Observacao, " & Movimento & ", @ReferenciaItem )", lancamento)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies a whole period from one movement to another. Every AFTAI10 and AFTWI10 row of the
    ''' given Ano and Mes whose MOVTO equals [Shared].Movimento is inserted again with MOVTO set to
    ''' the Movimento argument, other columns unchanged. With [Shared].Movimento 1 and Movimento 2,
    ''' each movement-1 row of that month gains a twin under movement 2. The arguments shadow the
    ''' same names used by other methods, and MOVREC rows are not copied.
    ''' </summary>
    Public Function InsertLancamentos(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Movimento As Integer) As Boolean
        Try
            banco.Execute("INSERT INTO AFTAI10 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab, CompetenciaIni, CompetenciaFim, " &
                              " Obs, TipoAto, NroAto, AnoAto, DataAto, MOVTO, MAQUINA, USUARIO, DATAHORA, ReferenciaItem ) SELECT CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, " &
                              "VALVENDES, CodTab, CompetenciaIni, CompetenciaFim, " &
                              "OBS, TipoAto, NroAto, AnoAto, DataAto, " & Movimento & ", MAQUINA, USUARIO, DATAHORA, ReferenciaItem FROM AFTAI10 WHERE " &
                              "CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND MOVTO = " & [Shared].Movimento & "")
            ' AFTWI10 lists OBS after DataAto in both its column list and SELECT list, so the
            ' positions stay aligned. This statement runs separately from the first, so if it
            ' fails the AFTAI10 copy remains and False is returned.
            banco.Execute("INSERT INTO AFTWI10 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, VALVENDES, CodTab, CompetenciaIni, CompetenciaFim, " &
                              "TipoAto, NroAto, AnoAto, DataAto, OBS, MOVTO, MAQUINA, USUARIO, DATAHORA, ReferenciaItem ) SELECT CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, HVENDES, " &
                              "VALVENDES, CodTab, CompetenciaIni, CompetenciaFim, " &
                              "TipoAto, NroAto, AnoAto, DataAto, OBS, " & Movimento & ", MAQUINA, USUARIO, DATAHORA, ReferenciaItem FROM AFTWI10 WHERE " &
                              "CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND MOVTO = " & [Shared].Movimento & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every AFTAI10 and AFTWI10 row of the given year, month and movement, for all
    ''' employees and items at once; MOVREC is left untouched. Only Empresa and Firma come from the
    ''' shared context, because the arguments shadow Ano, Mes and Movimento. The two deletes are
    ''' independent, so a failure in the second leaves the first done and returns False.
    ''' </summary>
    Public Function ExcluirLancamentos(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Movimento As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM AFTAI10 WHERE " &
                              "CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND MOVTO = " & Movimento & "")
            banco.Execute("DELETE FROM AFTWI10 WHERE " &
                              "CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND MOVTO = " & Movimento & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(lancamento As LancamentosVariaveis, ByVal TipoCalc As String, Optional ano As String = "", Optional mes As String = "") As Boolean
        Try
            If ano = "" Then
                ano = [Shared].Ano
            End If
            If mes = "" Then
                mes = [Shared].Mes
            End If
            Dim DataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(lancamento)
            parametros.Add("AnoLancamento", ano)
            parametros.Add("MesLancamento", mes)
            parametros.Add("MaquinaLancamento", Environment.MachineName)
            parametros.Add("UsuarioLancamento", Usuario)
            parametros.Add("DataHoraLancamento", DataHora)
            If TipoCalc = "M" Then
                ' Movto is set to the same Movimento value the WHERE clause requires, so the row
                ' stays in its movement.
                banco.Execute("UPDATE AFTAI10 SET DIGITO = @DIGITO, CODVENDES = @Item, " &
                              "HVENDES = @Horas, VALVENDES = @Valor, CodTab = @CODTAB, " &
                              "CompetenciaIni = @CompetenciaIni, CompetenciaFim = @CompetenciaFim, " &
                              "obs = @Observacao, TipoAto = @TipoAto, " &
                              "NroAto = @NroAto, AnoAto = @AnoAto, DataAto = @DataAto, " &
                              "Movto = " & Movimento & ", maquina = @MaquinaLancamento, " &
                              "usuario = @UsuarioLancamento, DataHora = @DataHoraLancamento, ReferenciaItem = @ReferenciaItem WHERE " &
                              "CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = @AnoLancamento AND MES = @MesLancamento AND MOVTO = " & Movimento & " AND CHAPA = @Codigo AND CODVENDES = @AntigoCODIVENDES", parametros)
            ElseIf TipoCalc = "D" Then
                banco.Execute("UPDATE AFTWI10 SET DIGITO = @DIGITO, CODVENDES = @Item, " &
                              "HVENDES = @Horas, VALVENDES = @Valor, CodTab = @CODTAB, " &
                              "CompetenciaIni = @CompetenciaIni, CompetenciaFim = @CompetenciaFim, " &
                              "TipoAto = @TipoAto, " &
                              "NroAto = @NroAto, AnoAto = @AnoAto, DataAto = @DataAto, " &
                              "obs = @Observacao, Movto = " & Movimento & ", maquina = @MaquinaLancamento, " &
                              "usuario = @UsuarioLancamento, DataHora = @DataHoraLancamento, ReferenciaItem = @ReferenciaItem WHERE " &
                              "CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = @AnoLancamento AND MES = @MesLancamento AND MOVTO = " & Movimento & " AND CHAPA = @Codigo AND CODVENDES = @AntigoCODIVENDES", parametros)
            ElseIf TipoCalc = "REC" Then
                ' MOVREC rows are located by @Item rather than an old code, so the item code
                ' cannot change here. The period is always [Shared].Ano and [Shared].Mes, and the
                ' ano, mes and stamp values are unused. The WHERE clause has no MOVTO condition,
                ' so a row with that employee and item under any movement is matched and its Movto
                ' set to Movimento.
                banco.Execute("UPDATE MOVREC SET DIGITO = @DIGITO, HVENDES = @Horas, " &
                              "VALVENDES = @Valor, TipoAto = @TipoAto, NroAto = @NroAto, " &
                              "AnoAto = @AnoAto, DataAto = @DataAto, obs = @Observacao, " &
                              "Movto = " & Movimento & ", ReferenciaItem = @ReferenciaItem WHERE " &
                              "CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = @Codigo AND CODVENDES = @Item", lancamento)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes one employee's item, matching CODVENDES to lancamento.Item and CHAPA to
    ''' lancamento.Codigo within the period given by the unqualified Ano and Mes. Every row sharing
    ''' those keys is deleted. The "REC" delete has no MOVTO condition, so it removes the item from
    ''' every movement of that period.
    ''' </summary>
    Public Function Delete(lancamento As LancamentosVariaveis, ByVal TipoCalc As String) As Boolean
        Try
            If TipoCalc = "M" Then
                banco.Execute("DELETE FROM AFTAI10 WHERE CODVENDES = @Item AND CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @Codigo AND MOVTO = " & Movimento & "", lancamento)
            ElseIf TipoCalc = "D" Then
                banco.Execute("DELETE FROM AFTWI10 WHERE CODVENDES = @Item AND CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @Codigo AND MOVTO = " & Movimento & "", lancamento)
            ElseIf TipoCalc = "REC" Then
                banco.Execute("DELETE FROM MOVREC WHERE CODVENDES = @Item AND CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = @Codigo", lancamento)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteCompetencia(lancamento As LancamentosVariaveis, ByVal TipoCalc As String) As Boolean
        Try

            If TipoCalc = "M" Then
                banco.Execute("DELETE FROM AFTAI10 WHERE CODVENDES = @Item AND CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Codigo AND MOVTO = " & Movimento & " AND CompetenciaIni = @CompInicial AND CompetenciaFim = @CompFinal", lancamento)
            ElseIf TipoCalc = "D" Then
                banco.Execute("DELETE FROM AFTWI10 WHERE CODVENDES = @Item AND CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Codigo AND MOVTO = " & Movimento & " AND CompetenciaIni = @CompInicial AND CompetenciaFim = @CompFinal", lancamento)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteCompetenciaNaoEncerradas(lancamento As LancamentosVariaveis, ByVal TipoCalc As String) As Boolean
        Try

            If TipoCalc = "M" Then
                banco.Execute("DELETE FROM AFTAI10 WHERE CODVENDES = @Item AND CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Codigo AND MOVTO = " & Movimento & " AND CompetenciaIni = @CompetenciaIni AND CompetenciaFim = @CompetenciaFim AND (( Ano > " & Ano & " ) OR ( Ano = " & Ano & " AND Mes >= " & Mes & " ))", lancamento)
            ElseIf TipoCalc = "D" Then
                banco.Execute("DELETE FROM AFTWI10 WHERE CODVENDES = @Item AND CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @Codigo AND MOVTO = " & Movimento & " AND CompetenciaIni = @CompetenciaIni AND CompetenciaFim = @CompetenciaFim AND ((Ano > " & Ano & ") OR ( Ano = " & Ano & " AND Mes >= " & Mes & " )) ", lancamento)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns one entry per distinct employee code and name that has rows in the current period
    ''' and movement, with only Codigo and NOME filled. The queries have no ORDER BY, so the list
    ''' comes in whatever order the database returns. A failure shows a message and returns Nothing.
    ''' </summary>
    Public Function List(ByVal TipoCalc As String) As List(Of LancamentosVariaveis)
        Try
            Dim retorno As New List(Of LancamentosVariaveis)
            If TipoCalc = "M" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT DISTINCT AF.CHAPA AS Codigo, A9.NOME FROM AFTAI10 AF INNER JOIN AFPAI07 A7 ON AF.CODEMP = A7.CODEMP AND AF.CODFIRMA = A7.CODFIRMA AND AF.ANO = A7.ANO AND AF.MES = A7.MES AND AF.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento AND A7.ATIVID <> 1 ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            ElseIf TipoCalc = "D" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT DISTINCT AF.CHAPA AS Codigo, A9.NOME FROM AFTWI10 AF INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP AND A9.CODFIRMA = AF.CODFIRMA AND A9.CHAPA = AF.CHAPA WHERE AF.CODEMP = @Empresa AND AF.CODFIRMA = @Firma AND AF.ANO = @Ano AND AF.MES = @Mes AND AF.MOVTO = @Movimento ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            ElseIf TipoCalc = "REC" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT DISTINCT M.CHAPA AS Codigo, A9.NOME FROM MOVREC M INNER JOIN AFPAI09 A9 ON A9.CODEMP = M.CODEMP AND A9.CODFIRMA = M.CODFIRMA AND A9.CHAPA = M.CHAPA WHERE M.CODEMP = @Empresa AND M.CODFIRMA = @Firma AND M.ANO = @Ano AND M.MES = @Mes AND M.MOVTO = @Movimento ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            End If
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar lançamentos Variáveis!", vbCritical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists employees of the current year and month from AFPAI09 joined to AFPAI07, split by
    ''' ATIVID. "M" and "D" accept ATIVID 0 or 2, "REC" only ATIVID 1, and codes other than 0, 1 and
    ''' 2 appear in neither list. It reads the employee tables, not the entry tables, so employees
    ''' with no entries yet are included. Results are ordered by CHAPA and mapped to Funcionario.
    ''' </summary>
    Public Function ListLancamentos(ByVal TipoCalc As String) As List(Of Funcionario)
        Try
            Dim sql As String = ""
            If TipoCalc = "M" Or TipoCalc = "D" Then
                sql = "SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.codemp = " & Empresa & " AND A9.codfirma = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND (a7.ativid = 0 or a7.ativid = 2)  ORDER BY A9.CHAPA"
            End If
            If TipoCalc = "REC" Then
                sql = "SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = " & Empresa & " AND A9.CODFIRMA = " & Firma & " AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND a7.ativid = 1 ORDER BY A9.CHAPA"

            End If
            ' For any other TipoCalc, sql is still empty when it reaches the query. Errors of any
            ' kind return Nothing with no message.
            Dim retorno = banco.Query(Of Funcionario)(sql).ToList
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads all item rows of one employee, adding the employee name and the AFPAI03 field DesRes
    ''' for each item. Every branch inner-joins AFPAI07, AFPAI09 and AFPAI03, so a row missing from
    ''' any of them is not returned. Dapper matches the mixed-case aliases to properties without
    ''' regard to case. codigo is a String bound as a parameter and compared with CHAPA by the
    ''' database.
    ''' </summary>
    Public Function GetLancamento(ByVal codigo As String, ByVal TipoCalc As String) As List(Of LancamentosVariaveis)
        Try
            Dim retorno As New List(Of LancamentosVariaveis)
            If TipoCalc = "M" Then
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT D.CHAPA as codigo, A9.NOME, D.CODVENDES AS Item, A3.DesRes, D.HVENDES AS horas, D.Valvendes AS valor, D.CODTAB, d.cOMPETENCIAiNI, D.Competenciafim, D.TipoAto, D.nroato, D.anoato, D.DataAto, D.OBS, D.ReferenciaItem FROM AFTAI10 D INNER JOIN afpai07 F ON D.CODEMP = F.CODEMP AND D.CODFIRMA = F.CODFIRMA AND D.ANO = F.ANO AND D.MES = F.MES AND D.CHAPA = F.CHAPA INNER JOIN AFPAI09 A9 ON A9.codemp = d.codemp AND A9.codfirma = d.codfirma AND A9.chapa = d.chapa inner join AFPAI03 a3 ON a3.codemp = d.codemp and a3.codfirma = d.codfirma and a3.ano = d.ano and a3.mes = d.mes and a3.codvendes = d.codvendes WHERE d.CODEMP = @empresa AND d.CODFIRMA = @firma AND D.ANO = @ano AND D.MES = @mes AND D.movto = @movimento AND F.ATIVID <> 1 and D.chapa = @codigo ORDER BY D.CHAPA", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .movimento = Movimento, .codigo = codigo}).ToList
            ElseIf TipoCalc = "D" Then
                ' Unlike the other "D" queries, this one joins AFPAI07 and excludes ATIVID 1, the
                ' same filter as "M".
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT D.CHAPA as codigo, A9.NOME, D.CODVENDES AS Item, A3.DesRes, D.HVENDES AS horas, D.Valvendes AS valor, D.CODTAB, d.cOMPETENCIAiNI, D.Competenciafim, D.TipoAto, D.nroato, D.anoato, D.DataAto, D.OBS, D.ReferenciaItem FROM AFTWI10 D INNER JOIN afpai07 F ON D.CODEMP = F.CODEMP AND D.CODFIRMA = F.CODFIRMA AND D.ANO = F.ANO AND D.MES = F.MES AND D.CHAPA = F.CHAPA INNER JOIN AFPAI09 A9 ON A9.codemp = d.codemp AND A9.codfirma = d.codfirma AND A9.chapa = d.chapa inner join AFPAI03 a3 ON a3.codemp = d.codemp and a3.codfirma = d.codfirma and a3.ano = d.ano and a3.mes = d.mes and a3.codvendes = d.codvendes WHERE d.CODEMP = @empresa AND d.CODFIRMA = @firma AND D.ANO = @ano AND D.MES = @mes AND D.movto = @movimento AND F.ATIVID <> 1 and D.chapa = @codigo ORDER BY D.CHAPA", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .movimento = Movimento, .codigo = codigo}).ToList
            ElseIf TipoCalc = "REC" Then
                ' "REC" joins AFPAI07 too but applies no ATIVID condition.
                retorno = banco.Query(Of LancamentosVariaveis)("SELECT D.CHAPA as codigo, A9.NOME, D.CODVENDES AS Item, A3.DesRes, D.HVENDES AS horas, D.Valvendes AS valor, D.CODTAB, d.cOMPETENCIAiNI, D.Competenciafim, D.TipoAto, D.nroato, D.anoato, D.DataAto, D.OBS, D.ReferenciaItem FROM MOVREC D INNER JOIN afpai07 F ON D.CODEMP = F.CODEMP AND D.CODFIRMA = F.CODFIRMA AND D.ANO = F.ANO AND D.MES = F.MES AND D.CHAPA = F.CHAPA INNER JOIN AFPAI09 A9 ON A9.codemp = d.codemp AND A9.codfirma = d.codfirma AND A9.chapa = d.chapa inner join AFPAI03 a3 ON a3.codemp = d.codemp and a3.codfirma = d.codfirma and a3.ano = d.ano and a3.mes = d.mes and a3.codvendes = d.codvendes WHERE d.CODEMP = @empresa AND d.CODFIRMA = @firma AND D.ANO = @ano AND D.MES = @mes AND D.movto = @movimento AND D.chapa = @codigo ORDER BY D.CHAPA", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .movimento = Movimento, .codigo = codigo}).ToList
            End If
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the summed hours (Hora) and values (Valor) of one item code over all employees and
    ''' all movements of the current period, as a dynamic row. "D" reads AFTWI10, and every other
    ''' code, "REC" included, reads AFTAI10. With no matching rows SUM gives NULL, so both
    ''' properties are null rather than zero. Errors return Nothing silently.
    ''' </summary>
    Public Function VerificaTotalItem(ByVal CodigoItem As Integer, ByVal TipoCalc As String)
        Try
            Dim retorno As Object
            If TipoCalc = "D" Then
                retorno = banco.Query("SELECT SUM (HVENDES) AS Hora, SUM (VALVENDES) AS Valor FROM AFTWI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @CodigoItem", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .CodigoItem = CodigoItem}).FirstOrDefault
            Else
                retorno = banco.Query("SELECT SUM (HVENDES) AS Hora, SUM (VALVENDES) AS Valor FROM AFTAI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @CodigoItem", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .CodigoItem = CodigoItem}).FirstOrDefault
            End If
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFTAI10 rows for the current company, firm, year and month across every movement and
    ''' employee; zero means none exist. The count is returned boxed in an Object, or Nothing after
    ''' the message on error.
    ''' </summary>
    Public Function VerificaVariaveis()
        Try
            Dim retorno As Object
            retorno = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFTAI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Totals the rows of the given year, month and movement across AFTAI10, AFTWI10 and MOVREC by
    ''' summing three COUNT results. UNION ALL keeps equal counts that UNION would merge: counts 3,
    ''' 0 and 3 sum to 6, where UNION would give 3. The arguments shadow the context values of the
    ''' same names.
    ''' </summary>
    Public Function VerificaLancamento(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Movimento As Integer)
        Try
            Dim retorno As Integer
            retorno = banco.Query(Of Integer)("SELECT SUM (Qtde) FROM ( SELECT COUNT (*) AS Qtde FROM AFTAI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento UNION ALL SELECT COUNT (*) AS Qtde FROM AFTWI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento UNION ALL SELECT COUNT (*) AS Qtde FROM MOVREC WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento ) AS X ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFTAI10 rows of one employee and item in the current movement. The period is given by
    ''' ano and mes or, when they are empty, by [Shared].Ano and [Shared].Mes. Because VB names
    ''' ignore case, .Ano = ano and .Mes = mes bind the local parameters, not the context values. A
    ''' result above zero means the employee already has that item in that period.
    ''' </summary>
    Public Function VerificaVariaveisCodItem(ByVal codigo As String, ByVal item As Integer, Optional ano As String = "", Optional mes As String = "")
        Try
            If ano = "" Then ano = [Shared].Ano
            If mes = "" Then mes = [Shared].Mes
            Dim retorno As Integer
            retorno = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFTAI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item AND MOVTO = @Movimento", New With {.Empresa = Empresa, .Firma = Firma, .Ano = ano, .Mes = mes, .Codigo = codigo, .Item = item, .Movimento = Movimento}).SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same count against AFTWI10, always for the current period and movement.
    ''' </summary>
    Public Function VerificaVariaveis13CodItem(ByVal codigo As Integer, ByVal item As Integer)
        Try
            Dim retorno As Integer
            retorno = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFTWI10 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item AND MOVTO = @Movimento", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Item = item, .Movimento = Movimento}).SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same count against MOVREC for the current period, with no MOVTO condition, so rows of every
    ''' movement are counted.
    ''' </summary>
    Public Function VerificaVariaveisRECCodItem(ByVal codigo As Integer, ByVal item As Integer)
        Try
            Dim retorno As Integer
            retorno = banco.Query(Of Integer)("SELECT COUNT (*) FROM MOVREC WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Item = item}).SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums HVENDES of one employee and item in MOVREC for the current period and movement, mapping
    ''' the total to Calculo.Horas. Errors return Nothing without a message.
    ''' </summary>
    Public Function VerificaMediaHorasMOVREC(ByVal codigo As Integer, ByVal Item As Integer) As Calculo
        Try
            Dim retorno As Calculo
            retorno = banco.Query(Of Calculo)("SELECT SUM (HVENDES) AS Horas FROM MOVREC WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & " AND CODVENDES = " & Item & " AND MOVTO = " & Movimento & "").FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same sum for a month chosen by the caller, with the year still taken from Ano. There is no
    ''' MOVTO condition, so all movements of that month add up. The mes parameter shadows the
    ''' context Mes because VB names ignore case.
    ''' </summary>
    Public Function VerificaMediaHorasMOVRECRescicao(ByVal codigo As Integer, ByVal Item As Integer, ByVal mes As Integer) As Calculo
        Try
            Dim retorno As Calculo
            retorno = banco.Query(Of Calculo)("SELECT SUM (HVENDES) AS Horas FROM MOVREC WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CODVENDES = " & Item & " AND CHAPA = " & codigo & "").FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same statement as VerificaMediaHorasMOVREC for the current period and movement, so
    ''' both return the same result for the same inputs.
    ''' </summary>
    Public Function VerificaMediaHorasMOVRECFerias(ByVal codigo As Integer, ByVal Item As Integer) As Calculo
        Try
            Dim retorno As Calculo
            retorno = banco.Query(Of Calculo)("SELECT SUM (HVENDES) AS Horas FROM MOVREC WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & " AND CODVENDES = " & Item & " AND MOVTO = " & Movimento & "").FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class

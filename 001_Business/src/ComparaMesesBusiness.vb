Imports Dapper

''' <summary>
''' Each query runs through banco with Dapper and limits rows to [Shared].Empresa and
''' [Shared].Firma, and most queries also to [Shared].Movimento, so those values must be set before
''' any method is called. Every method catches its own exceptions, shows a critical message box, and
''' returns Nothing (or 0), so callers get no exception and must handle that result themselves.
''' </summary>
Public Class ComparaMesesBusiness : Inherits Connection


    ''' <summary>
    ''' Returns the CODVENDES lines of one CHAPA for the given year and month, filling only Item,
    ''' Descricao, HorasAtual and ValorAtual, while the other ComparaMeses properties keep their
    ''' defaults. The inner join to AFPAI03 on the same year and month drops any line that has no
    ''' matching AFPAI03 row. When nothing matches, Dapper returns an empty list, not Nothing.
    ''' </summary>
    Public Function VerificaMesAtual(ByVal codigo As Integer, Ano As Integer, Mes As Integer) As List(Of ComparaMeses)
        Try
            Dim retorno = banco.Query(Of ComparaMeses)("SELECT A12.CODVENDES AS Item, A3.DESRES AS Descricao, A12.HVENDES AS HorasAtual, A12.VALVENDES AS ValorAtual FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.chapa = @Codigo ORDER BY A12.codvendes", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).ToList()
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao listas o Mês Atual!", MsgBoxStyle.Critical)
            ' Nothing, rather than an empty list, marks a failed query, so a caller that iterates
            ' the result must check for it first.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query as VerificaMesAtual, but its columns are aliased to HorasAnterior and
    ''' ValorAnterior, so its rows carry their values in different properties from the current-month
    ''' rows. The year is passed separately from the month, so for a January current month the
    ''' caller must pass month 12 together with the prior year itself.
    ''' </summary>
    Public Function VerificaMesAnterior(ByVal codigo As Integer, ByVal MESant As Integer, Ano As Integer) As List(Of ComparaMeses)
        Try
            Dim retorno = banco.Query(Of ComparaMeses)("SELECT A12.CODVENDES AS Item, A3.DESRES AS Descricao, A12.HVENDES AS HorasAnterior, A12.VALVENDES AS ValorAnterior FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @MESant AND A12.MOVTO = @Movimento AND A12.chapa = @Codigo ORDER BY A12.codvendes", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .MESant = MESant, .Movimento = [Shared].Movimento, .codigo = codigo}).ToList()
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao listas o Mês Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Third variant of the same query, with hours and value aliased to HorasAntepenultimo and
    ''' ValorAntepenultimo. Year and month are again taken exactly as given.
    ''' </summary>
    Public Function VerificaMesAntepenultimo(ByVal codigo As Integer, ByVal MesAntAP As Integer, Ano As Integer) As List(Of ComparaMeses)
        Try
            Dim retorno = banco.Query(Of ComparaMeses)("SELECT A12.CODVENDES AS Item, A3.DESRES AS Descricao, A12.HVENDES AS HorasAntepenultimo, A12.VALVENDES AS ValorAntepenultimo FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @MesAntAP AND A12.MOVTO = @Movimento AND A12.chapa = @Codigo ORDER BY A12.codvendes", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .MesAntAP = MesAntAP, .Movimento = [Shared].Movimento, .codigo = codigo}).ToList()
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao listas o Mês Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Returns the highest CHAPA in AFPAI09 that has rows for the year and month in the table
    ''' chosen by TipoCalc, with only Codigo filled. DISTINCT collapses the join, which yields one
    ''' row per detail line, into one row per CHAPA. After the descending sort, FirstOrDefault picks
    ''' the top one, or Nothing when the period is empty.
    ''' </summary>
    Public Function Getlast(ByVal TipoCalc As String, Ano As Integer, Mes As Integer) As ComparaMeses
        Try
            Dim Retorno
            ' "M" joins AFPAI12, "D" joins AFPAI16 and "REC" joins AFPAI20. Any other value
            ' matches no branch, so Retorno stays Nothing and is returned without a message box.
            If TipoCalc = "M" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO  FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            End If
            ' Retorno is declared without a type, so it is an Object here and is converted to
            ' ComparaMeses on return.
            Return Retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Mirrors Getlast with an ascending sort. It yields the lowest CHAPA for the period and
    ''' TipoCalc, or Nothing when none exists or TipoCalc is not recognised.
    ''' </summary>
    Public Function GetFirst(ByVal TipoCalc As String, Ano As Integer, Mes As Integer) As ComparaMeses
        Try
            Dim Retorno
            If TipoCalc = "M" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO  FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault
            End If
            Return Retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The strict &lt; filter plus the descending sort picks the nearest CHAPA below codigo, and
    ''' codigo need not exist itself. With CHAPA values 3, 7 and 12 in the period, codigo 7 gives 3,
    ''' codigo 8 gives 7, and codigo 3 gives Nothing, which tells the caller it is at the start.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As Integer, ByVal TipoCalc As String, Ano As Integer, Mes As Integer) As ComparaMeses
        Try
            Dim Retorno
            If TipoCalc = "M" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO  FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento AND A9.CHAPA < @codigo ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento AND A9.CHAPA < @codigo ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento AND A9.CHAPA < @codigo ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault
            End If
            Return Retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Uses &gt; and an ascending sort to step forward: with 3, 7 and 12, codigo 7 gives 12 and
    ''' codigo 12 gives Nothing. Together with GetFirst, Getlast and GetPrevious, this walks the
    ''' CHAPA values of one period in order.
    ''' </summary>
    Public Function GetNext(ByVal codigo As Integer, ByVal TipoCalc As String, Ano As Integer, Mes As Integer) As ComparaMeses
        Try
            Dim Retorno
            If TipoCalc = "M" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO  FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento AND A9.CHAPA > @codigo ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "D" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento AND A9.CHAPA > @codigo ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault
            ElseIf TipoCalc = "REC" Then
                Retorno = banco.Query(Of ComparaMeses)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento AND A9.CHAPA > @codigo ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault
            End If
            Return Retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar o Próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Builds one row per CHAPA and CODVENDES pair found in any of three periods: (Ano, Mes) fills
    ''' the Atual columns, (wkanop, wkmesp) the Anterior columns and (wkanor, wkmesr) the
    ''' AntePenultimo columns. UNION removes duplicate pairs, and each period is then LEFT JOINed,
    ''' so a pair missing from a period gets NULL hours and value there instead of being dropped.
    ''' </summary>
    Public Function RelatorioList(Ano As Integer, Mes As Integer, wkanop As Integer, wkmesp As Integer, wkanor As Integer, wkmesr As Integer, Sql As String) As List(Of ImprimirCompara)
        Try
            ' Values for CODVENDES below 500 keep their sign and all others are negated: VALVENDES
            ' 100 stays 100 for CODVENDES 120 but becomes -100 for CODVENDES 520. Nome and
            ' Descricao come through AFPAI07 for the current period only. Because NULL <> 1 is not
            ' true, the WHERE drops pairs with no AFPAI07 row for (Ano, Mes) as well as those with
            ' ATIVID = 1. Sql is appended right after that condition, so it must be a fragment
            ' valid there, such as extra AND filters or an ORDER BY.
            Dim retorn = banco.Query(Of ImprimirCompara)("WITH Funcionario AS ( SELECT DISTINCT CHAPA, CODVENDES FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes UNION SELECT DISTINCT CHAPA, CODVENDES FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @wkanop AND MES = @wkmesp UNION SELECT DISTINCT CHAPA, CODVENDES FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @wkanor AND MES = @wkmesr ), Atual AS ( SELECT CHAPA, CODVENDES, HVENDES, VALVENDES FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ), Passado AS ( SELECT CHAPA, CODVENDES, HVENDES, VALVENDES FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @wkanop AND MES = @wkmesp ), Retrasado AS ( SELECT CHAPA, CODVENDES, HVENDES, VALVENDES FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @wkanor AND MES = @wkmesr ) SELECT F.CHAPA AS Codigo, A9.Nome, F.CODVENDES AS Item, A3.DESRES AS Descricao, A.HVENDES AS HorasAtual, CASE WHEN F.CODVENDES < 500 THEN A.VALVENDES ELSE A.VALVENDES * - 1 END AS ValorAtual, P.HVENDES AS HorasAnterior, CASE WHEN F.CODVENDES < 500 THEN P.VALVENDES ELSE P.VALVENDES * - 1 END AS ValorAnterior, R.hvendes AS HorasAntePenultimo, CASE WHEN F.CODVENDES < 500 THEN R.VALVENDES ELSE R.VALVENDES * - 1 END AS ValorAntePenultimo FROM Funcionario F LEFT JOIN Atual A ON F.CHAPA = A.CHAPA AND F.CODVENDES = A.CODVENDES LEFT JOIN Passado P ON F.CHAPA = P.CHAPA AND F.CODVENDES = p.CODVENDES LEFT JOIN Retrasado r ON F.CHAPA = R.CHAPA AND F.CODVENDES = r.CODVENDES LEFT JOIN AFPAI07 A7 ON A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND F.CHAPA = A7.CHAPA LEFT JOIN AFPAI03 A3 ON A3.CODEMP = A7.CODEMP AND A3.CODFIRMA = A7.CODFIRMA AND A3.ANO = A7.ANO AND A3.MES = A7.MES AND A3.CODVENDES = F.CODVENDES LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A9.CHAPA = F.CHAPA WHERE A7.ATIVID <> 1 " & Sql & "", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .mes = Mes, .wkanop = wkanop, .wkmesp = wkmesp, .wkanor = wkanor, .wkmesr = wkmesr}).ToList()

            Return retorn
        Catch ex As Exception
            MsgBox("Erro ao listas o Relatório!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Returns how many AFPAI12 rows the CHAPA has for the year, month and [Shared].Movimento, so a
    ''' result above zero means rows exist for that period.
    ''' </summary>
    Public Function VerificaCalculoMensal(ByVal codigoFuncionario As Integer, ByVal Ano As Integer, ByVal mes As Integer) As Integer
        Try
            ' COUNT(*) always yields exactly one row, so SingleOrDefault only unwraps it.
            Dim retorn = banco.Query(Of Integer)("SELECT COUNT(*)FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND MOVTO = @Movimento AND CHAPA = @codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = mes, .Movimento = [Shared].Movimento, .codigo = codigoFuncionario}).SingleOrDefault()
            Return retorn
        Catch ex As Exception
            MsgBox("Erro ao verificar se calculo mensal foi efetuado!", MsgBoxStyle.Critical, "VerificaCalculoMensal")
            ' A failed query also returns 0, so the caller cannot tell an error apart from a
            ' period with no rows, apart from the message box.
            Return 0
        End Try
    End Function

End Class

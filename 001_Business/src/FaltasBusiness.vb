Imports Dapper


''' <summary>
''' Data access for the Faltas table and related lookups, run as Dapper queries over the inherited
''' banco connection. Every query built in this class is limited to [Shared].Empresa and
''' [Shared].Firma. Several are also limited to [Shared].Ano and [Shared].Mes, so those values must
''' be set before any call. On failure, read methods show a MsgBox and return Nothing, 0 or 1.
''' Insert, Update, Delete and SomaDias return False or 0 with no message, so the caller must report
''' the error.
''' </summary>
Public Class FaltasBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the dias values of one employee's records for the current [Shared].Ano and
    ''' [Shared].Mes. Only Dias is selected, so every other property of the returned Faltas objects
    ''' keeps its default value.
    ''' </summary>
    Public Function List(codigoFuncionario As Integer) As List(Of Faltas)
        Try
            ' Dapper matches each @ name to a property of the anonymous object, so each parameter
            ' in the SQL text needs a property of the same name here.
            Return banco.Query(Of Faltas)("select dias from Faltas where CodEmp = @Empresa and CodFirma = @Firma and ano = @Ano and mes = @Mes and chapa = @Funcionario", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = codigoFuncionario}).ToList
        Catch ex As Exception
            ' The exception is swallowed after the message and Nothing is returned, so callers
            ' must test for Nothing before using the list.
            MsgBox("Erro ao listar faltas!", MsgBoxStyle.Exclamation, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' With no declared return type, this returns Object. The object holds a List(Of Object) of
    ''' Dapper dynamic rows, each with inicio and retorno, taken from both Faltas and AFPAI99 for
    ''' one employee, and callers read the columns by name at run time.
    ''' </summary>
    Public Function ListFaltasTempoAnterior(ByVal codigoFuncionario As Integer, ByVal dataInicio As Date, ByVal dataFim As Date)
        Try
            ' Each CTE keeps a row when its start or return falls inside [Inicio, Fim], or when it
            ' starts before and returns after the whole range. For a range of days 10 to 20, rows
            ' 5-12, 18-25 and 1-30 all match, and 1-8 does not. UNION drops pairs that are
            ' identical across the two tables, and the result is sorted by inicio, then retorno.
            Dim lst As List(Of Object) = banco.Query(";WITH F AS ( SELECT inicio, retorno FROM Faltas WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Funcionario AND (( inicio BETWEEN @Inicio AND @Fim OR retorno BETWEEN @Inicio AND @Fim ) OR ( inicio < @Inicio AND retorno > @Fim ))), A AS ( SELECT inicio, retorno FROM AFPAI99 WHERE codemp = @Empresa AND codfirma = @Firma AND chapa = @Funcionario AND (( inicio BETWEEN @Inicio AND @Fim OR retorno BETWEEN @Inicio AND @Fim ) OR ( inicio < @Inicio AND retorno > @Fim )))
            SELECT F.inicio, F.retorno FROM F UNION SELECT A.inicio, A.retorno FROM A order by inicio, retorno",
                                   New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Funcionario = codigoFuncionario, .Inicio = dataInicio, .Fim = dataFim}).ToList
            Return lst
        Catch ex As Exception
            MsgBox("Erro ao listar faltas e afastamentos!", MsgBoxStyle.Exclamation, "ListFaltasTempoAnterior")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the most recent absence of the employee with the highest CHAPA in the current
    ''' company and firm, or Nothing when there is none. This is the far end of the record
    ''' navigation that GetFirst, GetNext and GetPrevious also use.
    ''' </summary>
    Public Function Getlast() As Faltas
        Try
            ' Sorting by CHAPA DESC and then INICIO DESC puts the highest code first and, within
            ' it, the latest start, so FirstOrDefault picks that row. CHAPA is aliased to Codigo
            ' so Dapper fills the Codigo property. The INNER JOIN supplies SEXO and drops absences
            ' whose CHAPA has no AFPAI09 row.
            Dim ult As Faltas = banco.Query(Of Faltas)(
                "SELECT F.CHAPA AS Codigo, F.DIGITO, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, F.HoraRetorno, F.Horas, F.TIPOFALTA, F.Especificacao, F.IdProfissionalSaude, F.CID, F.NOMECID, F.CID1, F.NomeCid1, F.FERIAS, F.LicencaPremio, F.DECIMOTERCEIRO, F.ADICIONAL, F.Observacao, A9.SEXO " &
                "FROM Faltas F " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
                "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma " &
                "ORDER BY F.CHAPA DESC, F.INICIO DESC",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).FirstOrDefault

            Return ult
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of Getlast: the lowest CHAPA wins. Within that employee the latest INICIO is still
    ''' taken, because the second sort key stays DESC.
    ''' </summary>
    Public Function GetFirst() As Faltas
        Try
            Dim pri As Faltas = banco.Query(Of Faltas)(
                "SELECT F.CHAPA AS Codigo, F.DIGITO, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, F.HoraRetorno, F.Horas, F.TIPOFALTA, F.Especificacao, F.IdProfissionalSaude, F.CID, F.NOMECID, F.CID1, F.NomeCid1, F.FERIAS, F.LicencaPremio, F.DECIMOTERCEIRO, F.ADICIONAL, F.Observacao, A9.SEXO " &
                "FROM Faltas F " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
                "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma " &
                "ORDER BY F.CHAPA ASC, F.INICIO DESC",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).FirstOrDefault

            Return pri
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Moves to the next employee code after codigo, not to the next record of the same employee.
    ''' With codes 5, 8 and 12 present, GetNext(8) returns the latest absence of 12, and GetNext(12)
    ''' returns Nothing, which the caller sees as the end of the list.
    ''' </summary>
    Public Function GetNext(ByVal codigo As Integer) As Faltas
        Try
            Dim prox As Faltas = banco.Query(Of Faltas)(
                "SELECT F.CHAPA AS Codigo, F.DIGITO, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, F.HoraRetorno, F.Horas, F.TIPOFALTA, F.Especificacao, F.IdProfissionalSaude, F.CID, F.NOMECID, F.CID1, F.NomeCid1, F.FERIAS, F.LicencaPremio, F.DECIMOTERCEIRO, F.ADICIONAL, F.Observacao, A9.SEXO " &
                "FROM Faltas F " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
                "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma AND F.CHAPA > @Codigo " &
                "ORDER BY F.CHAPA ASC, F.INICIO DESC",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).FirstOrDefault

            Return prox
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of GetNext: CHAPA DESC puts the nearest lower code first. With codes 5, 8 and
    ''' 12, GetPrevious(8) returns the latest absence of 5, and GetPrevious(5) returns Nothing.
    ''' </summary>
    Public Function GetPrevious(ByVal codigo As Integer) As Faltas
        Try
            Dim ant As Faltas = banco.Query(Of Faltas)(
                "SELECT F.CHAPA AS Codigo, F.DIGITO, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, F.HoraRetorno, F.Horas, F.TIPOFALTA, F.Especificacao, F.IdProfissionalSaude, F.CID, F.NOMECID, F.CID1, F.NomeCid1, F.FERIAS, F.LicencaPremio, F.DECIMOTERCEIRO, F.ADICIONAL, F.Observacao, A9.SEXO " &
                "FROM Faltas F " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
                "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma AND F.CHAPA < @Codigo " &
                "ORDER BY F.CHAPA DESC, F.INICIO DESC",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).FirstOrDefault

            Return ant
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads every absence of one employee, latest start first. Display columns are built in SQL
    ''' next to the raw codes, so a grid can show both.
    ''' </summary>
    Public Function GetFaltas(codigo As Integer) As List(Of Faltas)
        Try
            ' The CASE blocks turn codes into labels, and any code outside the listed values gives
            ' an empty string rather than NULL. Medico and the two CID descriptions are joined
            ' with +. Under SQL Server's default null handling they come back NULL when
            ' IdProfissionalSaude finds no ProfissionalSaude row through the LEFT JOIN, or when a
            ' CID part is NULL.
            Dim ant As List(Of Faltas) = banco.Query(Of Faltas)(
  "SELECT F.CHAPA AS Codigo, A9.NOME, F.DIGITO, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, F.HoraRetorno, F.Horas, F.TIPOFALTA, " &
  "CASE F.TIPOFALTA WHEN 1 THEN '1 - Justificada' WHEN 2 THEN '2 - Injustificada' WHEN 3 THEN '3 - Abonada' WHEN 4 THEN '4 - Folga Eleitoral' WHEN 5 THEN '5 - Nojo' WHEN 6 THEN '6 - Folga Aniversário' WHEN 7 THEN '7 - Folga Vacina' WHEN 8 THEN '8 - DSR' WHEN 9 THEN '9 - Acidente de Trabalho' WHEN 10 THEN '10 - Gala' WHEN 11 THEN '11 - Doação de Sangue' WHEN 12 THEN '12 - Convocação da Justiça' WHEN 13 THEN '13 - Suspensão' WHEN 14 THEN '14 - Maternidade/Paternidade' WHEN 15 THEN '15 - Folga Seletivo' WHEN 16 THEN '16 - Folga Farmácia' WHEN 17 THEN '17 - Folga Tabagismo' WHEN 18 THEN '18 - Folga Tutelar' " &
  " WHEN 19 THEN '19 - Folga Dentista' WHEN 20 THEN '20 - Curso Capacitação' WHEN 21 THEN '21 - Medida Profilática' WHEN 22 THEN '22 - Justificada - Licença Família' WHEN 23 THEN	'23 - Folga' ELSE '' END AS DescricaoTipoFalta, " &
  "F.Especificacao, F.IdProfissionalSaude, F.CID, F.NOMECID, F.CID1, F.NomeCid1, CONVERT ( VARCHAR (10), F.IdProfissionalSaude ) + ' - ' + P.NOME AS Medico, F.CID + ' - ' + F.NOMECID AS DescricaoNOMECID, F.CID1 + ' - ' + F.NomeCid1 AS DescricaoNomeCid1, " &
  "F.FERIAS, CASE F.FERIAS WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoFerias, F.LicencaPremio, CASE F.LicencaPremio WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoLicencaPremio, F.DECIMOTERCEIRO, CASE F.DECIMOTERCEIRO WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoDecimoTerceiro, F.ADICIONAL, CASE F.ADICIONAL WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoAdicional, F.Observacao, A9.SEXO " &
  "FROM Faltas F " &
  "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
  "LEFT JOIN ProfissionalSaude P ON P.CODEMP = F.CODEMP AND P.CODFIRMA = F.CODFIRMA AND P.ID = F.IdProfissionalSaude " &
  "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma AND F.CHAPA = @Codigo " &
  "ORDER BY F.INICIO DESC",
New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).ToList

            Return ant
        Catch ex As Exception
            MsgBox("Erro ao Listar as Faltas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Report query over all employees of the company and firm, narrowed further by the sql
    ''' fragment. The fragment is appended right after the firm condition and before ORDER BY. It
    ''' must therefore be empty or begin with AND, for example " AND F.TIPOFALTA = 2", and may use
    ''' the F, A9, A7 and P aliases defined here.
    ''' </summary>
    Public Function ListRelatorio(sql As String) As List(Of Faltas)
        ' TRY_CAST turns Horas into TotalHoras as a TIME and gives NULL instead of an error when
        ' the stored text is not a valid time. AFPAI07 is joined for the current [Shared].Ano and
        ' [Shared].Mes only, so Secao, Descricao and FUNCDESCR are NULL for employees with no row
        ' in that period.
        Try
            ' FUNCDESCR takes the AFPAI06 description by FuncaoComissao when FxSal_fc_Calc = 1, or
            ' when MostrarSegunda = 1, and by CgFuncao otherwise. A row with FxSal_fc_Calc = 0 and
            ' MostrarSegunda = 1 therefore shows the FuncaoComissao description.
            Dim ant As List(Of Faltas) = banco.Query(Of Faltas)(
  "SELECT F.CHAPA AS Codigo, A9.NOME, F.DIGITO, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, F.HoraRetorno, F.Horas, TRY_CAST(F.Horas AS TIME) AS TotalHoras, F.TIPOFALTA, " &
  "CASE F.TIPOFALTA WHEN 1 THEN '1 - Justificada' WHEN 2 THEN '2 - Injustificada' WHEN 3 THEN '3 - Abonada' WHEN 4 THEN '4 - Folga Eleitoral' WHEN 5 THEN '5 - Nojo' WHEN 6 THEN '6 - Folga Aniversário' WHEN 7 THEN '7 - Folga Vacina' WHEN 8 THEN '8 - DSR' WHEN 9 THEN '9 - Acidente de Trabalho' WHEN 10 THEN '10 - Gala' WHEN 11 THEN '11 - Doação de Sangue' WHEN 12 THEN '12 - Convocação da Justiça' WHEN 13 THEN '13 - Suspensão' WHEN 14 THEN '14 - Maternidade/Paternidade' WHEN 15 THEN '15 - Folga Seletivo' WHEN 16 THEN '16 - Folga Farmácia' WHEN 17 THEN '17 - Folga Tabagismo' WHEN 18 THEN '18 - Folga Tutelar' WHEN 19 THEN '19 - Folga Dentista' WHEN 20 THEN '20 - Curso Capacitação' WHEN 21 THEN '21 - Medida Profilática' WHEN 22 THEN '22 - Justificada - Licença Família' WHEN 23 THEN '23 - Folga' ELSE '' END AS DescricaoTipoFalta, " &
  "F.Especificacao, F.IdProfissionalSaude, F.CID, F.NOMECID, F.CID1, F.NomeCid1, CONVERT(VARCHAR(10), F.IdProfissionalSaude) + ' - ' + P.NOME AS Medico, F.CID + ' - ' + F.NOMECID AS DescricaoNOMECID, F.CID1 + ' - ' + F.NomeCid1 AS DescricaoNomeCid1, " &
  "F.FERIAS, CASE F.FERIAS WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoFerias, F.LicencaPremio, CASE F.LicencaPremio WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoLicencaPremio, F.DECIMOTERCEIRO, CASE F.DECIMOTERCEIRO WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoDecimoTerceiro, F.ADICIONAL, CASE F.ADICIONAL WHEN 1 THEN '1 - Não Desconta' WHEN 2 THEN '2 - Desconta' ELSE '' END AS DescricaoAdicional, F.Observacao, A9.SEXO, A7.Secao, (SELECT Descricao FROM AFPAI35 WHERE codemp = F.Codemp AND codfirma = F.Codfirma AND ano = A7.Ano AND mes = A7.Mes AND secao = A7.secao) AS Descricao, A7.CgFuncao, CASE WHEN A7.FxSal_fc_Calc IS NOT NULL AND A7.FxSal_fc_Calc = 1 THEN (SELECT Descricao FROM AFPAI06 WHERE codemp = F.Codemp AND codfirma = F.Codfirma AND ano = A7.Ano AND mes = A7.Mes AND Codfun = A7.FuncaoComissao) WHEN A7.MostrarSegunda IS NOT NULL AND A7.MostrarSegunda = 1 THEN (SELECT Descricao FROM AFPAI06 WHERE codemp = F.Codemp AND codfirma = F.Codfirma AND ano = A7.ano AND mes = A7.MEs AND Codfun = A7.FuncaoComissao) ELSE (SELECT Descricao FROM AFPAI06 WHERE codemp = F.Codemp AND codfirma = F.Codfirma AND ano = A7.Ano AND mes = A7.Mes AND Codfun = A7.CgFuncao) END AS FUNCDESCR " &
  "FROM Faltas F " &
  "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
  "LEFT JOIN AFPAI07 A7 ON A7.CODEMP = F.CODEMP AND A7.CODFIRMA = F.CODFIRMA AND A7.CHAPA = F.CHAPA AND A7.ANO = @ano AND A7.MES = @mes " &
  "LEFT JOIN ProfissionalSaude P ON P.CODEMP = F.CODEMP AND P.CODFIRMA = F.CODFIRMA AND P.ID = F.IdProfissionalSaude " &
  "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma " & sql & " ORDER BY F.INICIO DESC",
  New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList

            Return ant
        Catch ex As Exception
            MsgBox("Erro ao Listar as Faltas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of the employee's records that have type 2 (labelled Injustificada
    ''' elsewhere in this class) or Ferias = 2 (labelled Desconta), across all periods. An empty
    ''' list means there are none.
    ''' </summary>
    Public Function VerificaFaltas(codigo As Integer) As List(Of Faltas)
        Try
            Dim ant As List(Of Faltas) = banco.Query(Of Faltas)(
  "SELECT * FROM FALTAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND (TIPOFALTA = 2 OR Ferias = 2)",
New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).ToList

            Return ant
        Catch ex As Exception
            MsgBox("Erro ao Listar as Faltas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Finds the employee's records of the given type whose INICIO or RETORNO falls in the current
    ''' [Shared].Ano and [Shared].Mes. An absence from month 3 to month 4 is returned when the
    ''' current month is either 3 or 4. Only INICIO, RETORNO and Horas are filled.
    ''' </summary>
    Public Function VerificaDescontaHoras(codigo As Integer, Tipo As Integer) As List(Of Faltas)
        Try
            Dim ant As List(Of Faltas) = banco.Query(Of Faltas)(
  "Select INICIO, RETORNO, Horas from Faltas where CODEMP = @Empresa AND CODFIRMA = @Firma AND ((year(INICIO) = @Ano and month(INICIO) = @Mes) OR (YEAR(RETORNO) = @Ano AND MONTH(RETORNO) = @Mes)) AND CHAPA = @Codigo and (Tipofalta = @Tipo)",
New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo, .Tipo = Tipo}).ToList

            Return ant
        Catch ex As Exception
            MsgBox("Erro ao Listar as Faltas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same filter as VerificaDescontaHoras, but the year and month come from the given strings
    ''' instead of the shared period. INICIO is compared with the month of DataInicio, and RETORNO
    ''' with the month of DataRetorno.
    ''' </summary>
    Public Function VerificaDescontaHorasDelete(codigo As Integer, Tipo As Integer, DataInicio As String,
                                                DataRetorno As String) As List(Of Faltas)
        Try
            ' Year and Month parse the strings with the current culture. An unparseable date
            ' throws, is caught, and gives Nothing after the message.
            Dim ant As List(Of Faltas) = banco.Query(Of Faltas)(
  "Select INICIO, RETORNO, Horas from Faltas where CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ((year(INICIO) = " & Year(DataInicio) & " and month(INICIO) = " & Month(DataInicio) & ") OR (YEAR(RETORNO) = " & Year(DataRetorno) & " AND MONTH(RETORNO) = " & Month(DataRetorno) & ")) AND CHAPA = " & codigo & " and (Tipofalta = " & Tipo & ")").ToList

            Return ant
        Catch ex As Exception
            MsgBox("Erro ao Listar as Faltas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts the employee's records whose INICIO lies from dataInicio up to but not including
    ''' dataRetorno. BETWEEN includes both ends, and the extra Inicio &lt; condition removes the end
    ''' point. For a range of days 10 to 20, starts on day 10 or 15 count, and a start on day 20
    ''' does not.
    ''' </summary>
    Public Function ContarInicio(ByVal codigo As Integer, ByVal dataInicio As String, ByVal dataRetorno As String) As Integer
        Try
            ' Dates are written in ISO 8601 form with the invariant culture, so the server reads
            ' them the same way under any language setting. CDate throws on text it cannot parse,
            ' and the Catch turns that into 0.
            Dim Count As Integer = banco.Query(Of Integer)(
                "SELECT COUNT(*) FROM FALTAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND INICIO BETWEEN '" & CDate(dataInicio).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & CDate(dataRetorno).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND Inicio < '" & CDate(dataRetorno).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).SingleOrDefault

            Return Count
        Catch ex As Exception
            MsgBox("Erro ao Contar as Faltas!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts the employee's records whose Retorno lies after dataInicio, up to and including
    ''' dataRetorno. For days 10 to 20, returns on day 15 or 20 count, and a return on day 10 does
    ''' not. Paired with ContarInicio, the two counts test stored start dates and stored return
    ''' dates against the same range.
    ''' </summary>
    Public Function ContarRetorno(ByVal codigo As Integer, ByVal dataInicio As String, ByVal dataRetorno As String) As Integer
        Try
            Dim Count As Integer = banco.Query(Of Integer)(
                "SELECT COUNT(*) FROM FALTAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND Retorno BETWEEN '" & CDate(dataInicio).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & CDate(dataRetorno).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' AND Retorno > '" & CDate(dataInicio).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' ",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).SingleOrDefault

            Return Count
        Catch ex As Exception
            MsgBox("Erro ao Contar as Faltas!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts the employee's type 3 records (labelled Abonada) that start in the calendar year of
    ''' dataInicio, whatever the stored ANO and MES columns hold. Year parses the string with the
    ''' current culture.
    ''' </summary>
    Public Function ContarAbonadaAno(ByVal codigo As Integer, ByVal dataInicio As String) As Integer
        Try
            Dim Count As Integer = banco.Query(Of Integer)(
                "SELECT COUNT (*) FROM Faltas WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND YEAR (INICIO) = " & Year(dataInicio) & " AND CHAPA = @Codigo AND TIPOFALTA = 3",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).SingleOrDefault

            Return Count
        Catch ex As Exception
            MsgBox("Erro ao Contar as Faltas!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same count as ContarAbonadaAno, narrowed to the calendar month of dataInicio. A date in
    ''' month 6 counts only records starting in month 6 of that year.
    ''' </summary>
    Public Function ContarAbonadaMes(ByVal codigo As Integer, ByVal dataInicio As String) As Integer
        Try
            Dim Count As Integer = banco.Query(Of Integer)(
                "SELECT COUNT (*) FROM Faltas WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND YEAR (INICIO) = " & Year(dataInicio) & " AND MONTH (INICIO) = " & Month(dataInicio) & " AND CHAPA = @Codigo AND TIPOFALTA = 3",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo}).SingleOrDefault

            Return Count
        Catch ex As Exception
            MsgBox("Erro ao Contar as Faltas!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Runs a complete caller-built query and returns its single scalar result. No row gives 0.
    ''' More than one row makes SingleOrDefault throw, which also ends in 0 after the message.
    ''' </summary>
    Public Function CountFaltas(sql As String) As Integer
        Try
            Dim Count As Integer = banco.Query(Of Integer)(sql).SingleOrDefault
            Return Count
        Catch ex As Exception
            MsgBox("Erro ao Contar as Faltas!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Runs a complete caller-built query and maps its first row onto Faltas by column name,
    ''' returning Nothing when there is no row. Dapper ignores columns that have no matching
    ''' property.
    ''' </summary>
    Public Function BuscaFaltas(sql As String) As Faltas
        Try
            Dim busca As Faltas = banco.Query(Of Faltas)(sql).FirstOrDefault
            Return busca
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first CODVENDES, lowest first, from AFPAI03 rows of the current period joined to
    ''' AFWAI09 rows with QTD = 'D', or Nothing when none match. The result is a Dapper dynamic row,
    ''' so callers read its CODVENDES member.
    ''' </summary>
    Public Function VerificarFaltasDiasInjus(Tipo As String)
        Try
            ' Tipo is a String compared with the number 2, so "2" selects CODTAB 27 and any other
            ' numeric text selects 55. Text that is not numeric throws in the comparison and ends
            ' in the Catch.
            Dim Consulta = banco.Query("SELECT A3.CODVENDES FROM AFPAI03 A3 INNER JOIN AFWAI09 AF ON AF.CODEMP = A3.CODEMP AND AF.CODFIRMA = A3.CODFIRMA AND AF.ANO = A3.ANO AND AF.MES = A3.MES AND AF.CODVENDES = A3.CODVENDES WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes AND A3.CODTAB = '" & IIf(Tipo = 2, 27, 55) & "' AND AF.QTD = 'D' ORDER BY A3.CODVENDES",
                                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault

            Return Consulta
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Faltas em Dias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same table choice as VerificarFaltasDiasInjus, but for QTD = 'H', and it returns every
    ''' matching row as a list instead of only the first.
    ''' </summary>
    Public Function VerificarFaltaHora(Tipo As String)
        Try
            Dim Consulta As List(Of Object) = banco.Query("SELECT A3.CODVENDES FROM AFPAI03 A3 INNER JOIN AFWAI09 AF ON AF.CODEMP = A3.CODEMP AND AF.CODFIRMA = A3.CODFIRMA AND AF.ANO = A3.ANO AND AF.MES = A3.MES AND AF.CODVENDES = A3.CODVENDES WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes AND A3.CODTAB = '" & IIf(Tipo = 2, 27, 55) & "' AND AF.QTD ='H' ORDER BY A3.CODVENDES",
                                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList

            Return Consulta
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Faltas em Dias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the CGFUNCAO rows of AFPAI07 for the employee in the current period as dynamic rows.
    ''' An empty list means there is no row for that period.
    ''' </summary>
    Public Function VerificaFuncao(codigo As Integer)
        Try
            Dim Consulta As List(Of Object) = banco.Query("SELECT CGFUNCAO FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo",
                                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo}).ToList

            Return Consulta
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Faltas em Dias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the fixed CODTAB 27 with QTD = 'M' and returns the first CODVENDES or Nothing. Unlike
    ''' the methods around it, it takes no Tipo.
    ''' </summary>
    Public Function VerificarFaltasHorasInjus()
        Try
            Dim Retorno = banco.Query("SELECT A3.CODVENDES FROM AFPAI03 A3 INNER JOIN AFWAI09 AF ON AF.CODEMP = A3.CODEMP AND AF.CODFIRMA = A3.CODFIRMA AND AF.ANO = A3.ANO AND AF.MES = A3.MES AND AF.CODVENDES = A3.CODVENDES WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes AND A3.CODTAB = '27' AND AF.QTD = 'M' ORDER BY A3.CODVENDES",
                                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault

            Return Retorno
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Faltas em Horas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first AFPAI03 row with CODTAB '75' for the current period as a dynamic row, or
    ''' Nothing. There is no ORDER BY, so when several rows match, the server decides which comes
    ''' first.
    ''' </summary>
    Public Function VerificaItemSuspensao()
        Try
            Dim Itens = banco.Query("SELECT CODVENDES FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = '75'",
                                           New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault

            Return Itens
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Faltas em Horas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same CODTAB choice from Tipo as VerificarFaltasDiasInjus, but with no QTD filter, so rows
    ''' with any AF.QTD value match.
    ''' </summary>
    Public Function VerificarFaltasDias(Tipo As String)
        Try
            Dim Retorno = banco.Query("SELECT A3.CODVENDES FROM AFPAI03 A3 INNER JOIN AFWAI09 AF ON AF.CODEMP = A3.CODEMP AND AF.CODFIRMA = A3.CODFIRMA AND " &
 "AF.ANO = A3.ANO AND AF.MES = A3.MES AND AF.CODVENDES = A3.CODVENDES WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano " &
 "AND A3.MES = @Mes AND A3.CODTAB = '" & IIf(Tipo = 2, 27, 55) & "' ORDER BY A3.CODVENDES",
                                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).FirstOrDefault

            Return Retorno
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Faltas em Dias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts records with exactly this CHAPA, DIGITO, INICIO and TIPOFALTA, the same key Update
    ''' uses to find its row. A result above 0 means such a record already exists. The function is
    ''' untyped, so the count comes back as Object.
    ''' </summary>
    Public Function VerificaFaltas(Codigo As Integer, Digito As Integer, Tipo As Integer, DataInicio As String)
        Try
            ' INICIO is matched for equality, so the time part of DataInicio matters. A stored
            ' start at midnight does not match a value carrying another time.
            Dim DATAINICIO2 = CDate(DataInicio).ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Buscar = banco.Query(Of Integer)("SELECT COUNT (*) FROM Faltas WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND DIGITO = @Digito AND INICIO = '" & DATAINICIO2 & "' AND TIPOFALTA = @Tipo",
                                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = Codigo, .Digito = Digito, .Tipo = Tipo}).SingleOrDefault

            Return Buscar
        Catch ex As Exception
            MsgBox("Erro ao verificar a Falta!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts one record. Company, firm, year and month come from [Shared] at call time rather
    ''' than from falta. Every @ name must exist as a property of Faltas, and Codigo feeds CHAPA.
    ''' </summary>
    Public Function Insert(falta As Faltas) As Boolean
        Try
            ' The audit timestamp is the local clock in ISO 8601 form, formatted with the
            ' invariant culture so the server parses it under any language setting.
            Dim DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Single quotes in the user name are doubled so the name stays a valid SQL literal.
            ' The machine name is written as is.
            banco.Execute(
                "INSERT INTO Faltas ( " &
                "CODEMP, " &
                "CODFIRMA, " &
                "ANO, " &
                "MES, " &
                "CHAPA, " &
                "DIGITO, " &
                "INICIO, " &
                "RETORNO, " &
                "DIAS, " &
                "HoraInicio, " &
                "HoraRetorno, " &
                "Horas, " &
                "TIPOFALTA, " &
                "ESPECIFICACAO, " &
                "IdProfissionalSaude, " &
                "CID, " &
                "NOMECID, " &
                "CID1, " &
                "NomeCid1, " &
                "FERIAS, " &
                "LicencaPremio, " &
                "DECIMOTERCEIRO, " &
                "ADICIONAL, " &
                "Observacao, " &
                "MAQUINA, " &
                "USUARIO, " &
                "DATAHORA " &
                ") VALUES ( " &
                "" & [Shared].Empresa & ", " &
                "" & [Shared].Firma & ", " &
                "" & [Shared].Ano & ", " &
                "" & [Shared].Mes & ", " &
                "@Codigo, " &
                "@DIGITO, " &
                "@INICIO, " &
                "@RETORNO, " &
                "@DIAS, " &
                "@HoraInicio, " &
                "@HoraRetorno, " &
                "@Horas, " &
                "@TIPOFALTA, " &
                "@ESPECIFICACAO, " &
                "@IdProfissionalSaude, " &
                "@CID, " &
                "@NOMECID, " &
                "@CID1, " &
                "@NomeCid1, " &
                "@FERIAS, " &
                "@LicencaPremio, " &
                "@DECIMOTERCEIRO, " &
                "@ADICIONAL, " &
                "@Observacao, " &
                "'" & Environment.MachineName & "', " &
                "'" & Replace([Shared].Usuario, "'", "''") & "', " &
                "'" & DataHora & "' " &
                ")", falta)
            ' True only means no exception was thrown. On any failure False is returned with no
            ' message, so the caller decides how to report it.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the editable fields of one record and refreshes the audit columns, while ANO, MES,
    ''' CHAPA and DIGITO keep their stored values. INICIO and TIPOFALTA may themselves change, so
    ''' the row is found by the InicioAnt and TipoFaltaAnt properties. The caller must set these to
    ''' the values loaded before editing.
    ''' </summary>
    Public Function Update(falta As Faltas) As Boolean
        Try
            Dim DataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Execute's affected-row count is not checked, so a key that matches no row still
            ' returns True.
            banco.Execute(
                "UPDATE Faltas SET " &
                "INICIO = @INICIO, " &
                "RETORNO = @RETORNO, " &
                "DIAS = @DIAS, " &
                "HoraInicio = @HoraInicio, " &
                "HoraRetorno = @HoraRetorno, " &
                "Horas = @Horas, " &
                "TIPOFALTA = @TIPOFALTA, " &
                "ESPECIFICACAO = @ESPECIFICACAO, " &
                "IdProfissionalSaude = @IdProfissionalSaude, " &
                "CID = @CID, " &
                "NOMECID = @NOMECID, " &
                "CID1 = @CID1, " &
                "NomeCid1 = @NomeCid1, " &
                "FERIAS = @FERIAS, " &
                "LicencaPremio = @LicencaPremio, " &
                "DECIMOTERCEIRO = @DECIMOTERCEIRO, " &
                "ADICIONAL = @ADICIONAL, " &
                "Observacao = @Observacao, " &
                "maquina = '" & Environment.MachineName & "', " &
                "usuario = '" & Replace([Shared].Usuario, "'", "''") & "', " &
                "DataHora = '" & DataHora & "' " &
                "WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = @Codigo " &
                "AND DIGITO = @Digito AND INICIO = @InicioAnt AND TIPOFALTA = @TipoFaltaAnt", falta)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes every record of the employee with this INICIO and TipoFalta in the current company
    ''' and firm. DIGITO is not part of the condition, so records that differ only in DIGITO are
    ''' deleted together.
    ''' </summary>
    Public Function Delete(falta As Faltas) As Boolean
        Try
            banco.Execute(
                "DELETE FROM FALTAS WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "AND INICIO = @Inicio AND CHAPA = @Codigo AND TipoFalta = @TipoFalta",
            falta)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sums Dias for the employee and type over the stored ANO and MES columns, which Insert fills
    ''' from the shared period at insert time, not from INICIO. Any exception gives 0 without a
    ''' message.
    ''' </summary>
    Public Function SomaDias(ByVal codigo As Integer, Ano As Integer, Mes As Integer, Tipo As Integer) As Decimal
        Try
            Dim som As Decimal = banco.Query(Of Decimal)(
                "SELECT Sum(Dias) FROM Faltas WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo " &
                " AND ANO = @Ano AND MES = @Mes AND TIPOFALTA = @Tipo",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Codigo = codigo, .Ano = Ano, .Mes = Mes, .Tipo = Tipo}).SingleOrDefault
            Return som
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Reads the CODVENDES of the AFPAI03 row with CODTAB 61 in the current period as an Integer.
    ''' It gives 0 when there is no row. After an error message it gives 1, including when more than
    ''' one row makes SingleOrDefault throw.
    ''' </summary>
    Public Function VerificaItemFaltas()
        Try
            Dim Itens As Integer = banco.Query(Of Integer)("SELECT CODVENDES FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = 61",
                                           New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).SingleOrDefault

            Return Itens
        Catch ex As Exception
            MsgBox("Erro ao verificar registro!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Lists each employee with at least one absence, with NOME and an Atividade label from AFPAI07
    ''' for the current period. DISTINCT collapses each employee's many absences into one row. Both
    ''' joins are LEFT, so NOME or Atividade can be NULL. An ATIVID outside 0 to 3 also gives NULL,
    ''' because the CASE has no ELSE.
    ''' </summary>
    Public Function LancamentoFaltasList() As List(Of Faltas)
        Try
            Return banco.Query(Of Faltas)(
                "SELECT DISTINCT F.CHAPA AS Codigo, A9.NOME, CASE A7.ATIVID " &
                "WHEN 0 THEN 'Ativo' " &
                "WHEN 1 THEN 'Desligado' " &
                "WHEN 2 THEN 'Afastado' " &
                "WHEN 3 THEN 'Segurado' " &
                "END AS Atividade " &
                "FROM FALTAS F " &
                "LEFT JOIN AFPAI09 A9 ON F.codemp = A9.CODEMP AND F.Codfirma = A9.CODFIRMA AND F.Chapa = A9.CHAPA " &
                "LEFT JOIN AFPAI07 A7 ON F.Codemp = A7.CODEMP AND F.Codfirma = A7.CODFIRMA AND A7.ANO = @Ano AND A7.MES = @Mes AND F.Chapa = A7.CHAPA " &
                "WHERE F.Codemp = @Empresa AND F.Codfirma = @Firma",
                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Carregar lançamentos de Faltas!", MsgBoxStyle.Critical, "LancamentoFaltasList")
            Return Nothing
        End Try
    End Function

    ' Verifica se o funcionário tem lançamento de falta (justificada ou injustificada) cujo período de início/retorno se sobreponha ao período informado.
    Public Function VerificaLancamentoFaltasPeriodo(codigo As Integer, dataInicial As Date, dataFinal As Date) As List(Of Faltas)
        Try
            ' Both ends are inclusive, so a record ending on the first day of the range, or
            ' starting on its last day, counts. A record with no RETORNO is treated as a single
            ' day at INICIO. A record starting on day 5 with no return overlaps a range of days 1
            ' to 10 but not one of days 6 to 10.
            Dim ant As List(Of Faltas) = banco.Query(Of Faltas)(
      "SELECT F.CHAPA AS Codigo, A9.NOME, F.DIGITO, F.INICIO, F.RETORNO, F.DIAS, F.HoraInicio, F.HoraRetorno, F.Horas, F.TIPOFALTA, " &
      "CASE F.TIPOFALTA WHEN 1 THEN '1 - Justificada' WHEN 2 THEN '2 - Injustificada' WHEN 3 THEN '3 - Abonada' WHEN 4 THEN '4 - Folga Eleitoral' WHEN 5 THEN '5 - Nojo' WHEN 6 THEN '6 - Folga Aniversário' WHEN 7 THEN '7 - Folga Vacina' WHEN 8 THEN '8 - DSR' WHEN 9 THEN '9 - Acidente de Trabalho' WHEN 10 THEN '10 - Gala' WHEN 11 THEN '11 - Doação de Sangue' WHEN 12 THEN '12 - Convocação da Justiça' WHEN 13 THEN '13 - Suspensão' WHEN 14 THEN '14 - Maternidade/Paternidade' WHEN 15 THEN '15 - Folga Seletivo' WHEN 16 THEN '16 - Folga Farmácia' WHEN 17 THEN '17 - Folga Tabagismo' WHEN 18 THEN '18 - Folga Tutelar' WHEN 19 THEN '19 - Folga Dentista' WHEN 20 THEN '20 - Curso Capacitação' WHEN 21 THEN '21 - Medida Profilática' WHEN 22 THEN '22 - Justificada - Licença Família' WHEN 23 THEN	'23 - Folga' ELSE '' END AS DescricaoTipoFalta, " &
      "F.Especificacao, F.IdProfissionalSaude, F.CID, F.NOMECID, F.CID1, F.NomeCid1, F.FERIAS, F.LicencaPremio, F.DECIMOTERCEIRO, F.ADICIONAL, F.Observacao, A9.SEXO " &
      "FROM Faltas F " &
      "INNER JOIN AFPAI09 A9 ON A9.CODEMP = F.CODEMP AND A9.CODFIRMA = F.CODFIRMA AND A9.CHAPA = F.CHAPA " &
      "WHERE F.CODEMP = @Empresa AND F.CODFIRMA = @Firma AND F.CHAPA = @codigo AND F.TIPOFALTA IN (1, 2) " &
      "AND F.INICIO <= @DataFinal AND ISNULL(F.RETORNO, F.INICIO) >= @DataInicial " &
      "ORDER BY F.INICIO DESC",
      New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .codigo = codigo, .DataInicial = dataInicial, .DataFinal = dataFinal}).ToList

            Return ant
        Catch ex As Exception
            MsgBox("Erro ao Listar as Faltas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class

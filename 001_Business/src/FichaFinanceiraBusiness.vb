Imports Dapper

''' <summary>
''' Read-only data access for a financial record screen. Each method runs one SQL statement through
''' Dapper on the inherited banco connection and returns rows, one row, a count or a string. Every
''' query except the two TipoCalculo lookups is scoped to [Shared].Empresa and [Shared].Firma, so
''' those values must be set before any call. VerificaItem, VerificaItem13 and VerificaItemRescisao
''' also read [Shared].Movimento, and CountAfast reads [Shared].Ano and [Shared].Mes. Every method
''' catches all exceptions and returns Nothing, 0 or an empty string, some after a critical MsgBox,
''' so callers must test the result rather than catch.
''' </summary>
Public Class FichaFinanceiraBusiness
    Inherits Connection

    ''' <summary>
    ''' Loads every TipoCalculo row, ordered by id, as Dapper dynamic rows, so callers read the
    ''' columns by name at run time. The function declares no return type, so it returns Object and
    ''' callers use the list late-bound. An empty table gives an empty list, not Nothing.
    ''' </summary>
    Public Function VerificaTipoCalculo()
        Try
            ' The untyped Query overload returns dynamic rows, so the List(Of Object) holds one
            ' row object per TipoCalculo record and carries whatever columns the table has.
            Dim CarregaTipoCalculo As List(Of Object) = banco.Query("Select * from TipoCalculo order by id").ToList()
            Return CarregaTipoCalculo
        Catch ex As Exception
            ' A failure returns Nothing with no message. A caller filling a combo must tell this
            ' apart from the empty list that an empty table produces.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as VerificaTipoCalculo but limited to the TipoCalculo row whose ID is 12. The list has
    ''' one element when that row exists and is empty otherwise. Nothing means the query failed.
    ''' </summary>
    Public Function VerificaTipoCalculo_Complementar()
        Try
            ' The ID is written into the SQL as a literal rather than bound. Changing which row
            ' this method offers means editing this string.
            Dim CarregacomboCalculo As List(Of Object) = banco.Query("SELECT * FROM TipoCalculo WHERE ID = 12 ORDER BY ID").ToList()
            Return CarregacomboCalculo
        Catch ex As Exception
            ' As in VerificaTipoCalculo, a failure is silent and shows only as Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the distinct (IDTipoCalculo, Movto) pairs in Movimento for the current company and
    ''' firm whose ANO lies between AnIni and AnFim inclusive. IdTipoCalculo is a SQL predicate, not
    ''' a value, and it is placed inside parentheses. An empty string leaves "and ()", which fails
    ''' and returns Nothing. SqlMov is appended after that group, so it must be empty or start with
    ''' AND or OR.
    ''' </summary>
    Public Function VerificaMovimento(ByVal IdTipoCalculo As String, ByVal AnIni As Integer, ByVal AnFim As Integer, Optional ByVal SqlMov As String = "")
        Try
            ' Example: AnIni 5, AnFim 7 and IdTipoCalculo "IDTipoCalculo = 1 OR IDTipoCalculo = 3"
            ' produce "ANO >= 5 AND ANO <= 7 and (IDTipoCalculo = 1 OR IDTipoCalculo = 3)". The OR
            ' stays inside the parentheses and cannot escape the company and firm filter. The
            ' years are concatenated as integer literals; only Empresa and Firma are bound as
            ' parameters.
            Dim VerificarMovimento As List(Of Object) = banco.Query("SELECT DISTINCT IDTipoCalculo, Movto FROM Movimento WHERE CodEmp = @Empresa AND CodFirma = @Firma AND ANO >= " & AnIni & " AND ANO <= " & AnFim & " and (" & IdTipoCalculo & ") " & SqlMov & " ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList
            Return VerificarMovimento
        Catch ex As Exception
            ' The user sees a critical message and the caller gets Nothing. Both this and an empty
            ' list, which means no movement in the range, must be handled.
            MsgBox("Erro ao verificar Movimento!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the employee list for one movement of one calculation type. AFPAI12 rows are joined
    ''' to AFPAI07 on company, firm, year, month and CHAPA, then to AFPAI09 on CHAPA. They are also
    ''' joined to the Movimento row of the same month whose IDTipoCalculo matches the argument.
    ''' DISTINCT over the selected columns folds the monthly AFPAI12 rows into one row per CHAPA and
    ''' year. A CGFUNCAO that differs between months of a year yields one row per value. Results are
    ''' sorted by CHAPA, then year.
    ''' </summary>
    Public Function VerificaTodosFuncionario(ByVal sqlano As String, ByVal Sql As String, ByVal Movimento As String, ByVal IDTipoCalculo As Integer, Optional ByVal SqlAf As String = "")
        Try
            ' sqlano follows "AND" and must be a complete predicate on A12, for example "A12.ANO
            ' >= 5 AND A12.ANO <= 7". Movimento is inserted verbatim after "A12.MOVTO = ", so it
            ' must already be a valid SQL value. Sql and SqlAf are appended before ORDER BY, so
            ' each must be empty or start with AND. They may use the aliases A12, A7, A9 and M.
            ' IDTipoCalculo is an Integer, so its splice is always a number.
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.PIS, A9.CPF, A9.RG, A9.NROPROF, A9.SERIEPROF, A9.DTNASC AS DataNascimento, A12.ANO, A12.MOVTO AS Movimento, M.IDTipoCalculo, A7.CGFUNCAO FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN Movimento M ON M.CodEmp = A12.CODEMP AND M.CodFirma = A12.CODFIRMA AND M.Ano = A12.ANO AND M.Mes = A12.MES AND M.Movto = A12.MOVTO AND M.IDTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND " & sqlano & " AND A12.MOVTO = " & Movimento & " " & Sql & " " & SqlAf & " ORDER BY A9.CHAPA, A12.ANO ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList()
            Return Funcionario
        Catch ex As Exception
            ' Failure gives a message plus Nothing. No matching employee gives an empty list
            ' instead.
            MsgBox("Erro ao verificar registro dos Funcionários!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists AFPAI09A records that have at least one AFPAI07A row, joined on company, firm and
    ''' CHAPA, in the years AnoIni through AnoFim inclusive. This list also selects Secao and maps
    ''' DtContrat and DtDeslig to DataAdmissao and DataDemissao. None of the AFPAI12-based lists
    ''' select these. There is no movement or calculation-type filter.
    ''' </summary>
    Public Function VerificaTodosAutonomo(ByVal AnoIni As Integer, ByVal AnoFim As Integer)
        Try
            ' AFPAI07A carries a MES column, so a year can hold several rows per CHAPA. DISTINCT
            ' reduces them to one row per CHAPA and year. ORDER BY sorts by CHAPA only, so the
            ' order of years within one CHAPA is not guaranteed. Every filter value here is a
            ' bound parameter, so no argument text reaches the SQL.
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9A.CHAPA AS Codigo, A9A.DIGITO, A9A.NOME, A9A.PIS, A9A.CPF, A9A.RG, A9A.NROPROF, A9A.SERIEPROF, A9A.Secao, A9A.DTNASC AS DataNascimento, A9A.DtContrat AS DataAdmissao, A9A.DtDeslig AS DataDemissao, A7A.ANO FROM AFPAI09A A9A INNER JOIN AFPAI07A A7A ON A7A.CODEMP = A9A.CODEMP AND A7A.CODFIRMA = A9A.CODFIRMA AND A7A.CHAPA = A9A.CHAPA WHERE A9A.CODEMP = @Empresa AND A9A.CODFIRMA = @Firma AND A7A.ANO >= @AnoIni AND A7A.ANO <= @AnoFim AND A9A.CHAPA >= 000000 AND A9A.CHAPA <= 999999 ORDER BY A9A.CHAPA ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .AnoIni = AnoIni, .AnoFim = AnoFim}).ToList()
            Return Funcionario
        Catch ex As Exception
            ' Errors are silent: the caller gets Nothing with no message.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same shape and splicing rules as VerificaTodosFuncionario, but reads AFPAI16 under the alias
    ''' A16. Predicates passed in sqlano and Sql must name A16 columns, not A12. There is no SqlAf
    ''' argument, so Sql is the only extra filter, appended before ORDER BY. As in the AFPAI12
    ''' version, DISTINCT leaves one row per CHAPA, year and CGFUNCAO value.
    ''' </summary>
    Public Function VerificaTodosFuncionario_13(ByVal sqlano As String, ByVal Sql As String, ByVal Movimento As String, ByVal IDTipoCalculo As Integer)
        Try
            ' The Movimento join again applies the calculation type per month. A month of AFPAI16
            ' whose Movimento row carries another IDTipoCalculo contributes nothing to the list.
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.PIS, A9.CPF, A9.RG, A9.NROPROF, A9.SERIEPROF, A9.DTNASC AS DataNascimento, A16.ANO, A16.MOVTO AS Movimento, M.IDTipoCalculo, A7.CGFUNCAO FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN Movimento M ON M.CodEmp = A16.CODEMP AND M.CodFirma = A16.CODFIRMA AND M.Ano = A16.ANO AND M.Mes = A16.MES AND M.Movto = A16.MOVTO AND M.IDTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND " & sqlano & " AND A16.MOVTO = " & Movimento & " " & Sql & " ORDER BY A9.CHAPA, A16.ANO ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList()
            Return Funcionario
        Catch ex As Exception
            MsgBox("Erro ao verificar registro dos Funcionários!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of VerificaTodosFuncionario_13 over AFPAI20 under the alias A20. Predicates in
    ''' sqlano and Sql must reference A20, and Movimento is spliced as raw SQL text after "A20.MOVTO
    ''' = ". Rows are sorted by CHAPA, then year. An error shows the same critical message as the
    ''' other employee lists and returns Nothing.
    ''' </summary>
    Public Function VerificaTodosFuncionario_REC(ByVal sqlano As String, ByVal Sql As String, ByVal Movimento As String, ByVal IDTipoCalculo As Integer)
        Try
            ' Joins and DISTINCT match the AFPAI12 and AFPAI16 lists. The three methods return the
            ' same columns, so callers can treat their results alike.
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.PIS, A9.CPF, A9.RG, A9.NROPROF, A9.SERIEPROF, A9.DTNASC AS DataNascimento, A20.ANO, A20.MOVTO AS Movimento, M.IDTipoCalculo, A7.CGFUNCAO FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN Movimento M ON M.CodEmp = A20.CODEMP AND M.CodFirma = A20.CODFIRMA AND M.Ano = A20.ANO AND M.Mes = A20.MES AND M.Movto = A20.MOVTO AND M.IDTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND " & sqlano & " AND A20.MOVTO = " & Movimento & " " & Sql & " ORDER BY A9.CHAPA, A20.ANO ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList()
            Return Funcionario
        Catch ex As Exception
            MsgBox("Erro ao verificar registro dos Funcionários!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches one CHAPA for one year and movement from AFPAI12, using the same joins as
    ''' VerificaTodosFuncionario. Every filter except IDTipoCalculo is a bound parameter. CGFUNCAO
    ''' is not selected, and no selected column varies by month, so DISTINCT folds all months into
    ''' one row per matching AFPAI09 record. The declared List(Of FichaFinanceira) is empty when the
    ''' CHAPA has no row for that year, movement and type.
    ''' </summary>
    Public Function VerificaFuncionario(ByVal Codigo As String, ByVal Ano As Integer, ByVal Movimento As String, ByVal IDTipoCalculo As Integer) As List(Of FichaFinanceira)
        Try
            ' Codigo and Movimento are passed as strings and bound as parameters. Their conversion
            ' to the column types happens in the database, not here.
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.PIS, A9.CPF, A9.RG, A9.NROPROF, A9.SERIEPROF, A9.DTNASC AS DataNascimento, A12.ANO, A12.MOVTO AS Movimento, M.IDTipoCalculo FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN Movimento M ON M.CodEmp = A12.CODEMP AND M.CodFirma = A12.CODFIRMA AND M.Ano = A12.ANO AND M.Mes = A12.MES AND M.Movto = A12.MOVTO AND M.IDTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.ANO = @Ano ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Movimento = Movimento, .Codigo = Codigo, .Ano = Ano}).ToList()
            Return Funcionario
        Catch ex As Exception
            ' Failures give no message. Nothing signals an error, and an empty list signals no
            ' match.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches one AFPAI09A record for a CHAPA and year. It needs at least one AFPAI07A row in that
    ''' year and applies no movement or calculation-type filter. Codigo is an Integer here, while
    ''' the employee lookups take a String. DISTINCT folds the monthly AFPAI07A rows into one row
    ''' per AFPAI09A record.
    ''' </summary>
    Public Function VerificaAutonomo(ByVal Codigo As Integer, ByVal Ano As Integer) As List(Of FichaFinanceira)
        Try
            ' The column list matches VerificaTodosAutonomo, so the single-record and list lookups
            ' fill the same FichaFinanceira members.
            Dim Autonomo As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9A.CHAPA AS Codigo, A9A.DIGITO, A9A.NOME, A9A.PIS, A9A.CPF, A9A.RG, A9A.NROPROF, A9A.SERIEPROF, A9A.Secao, A9A.DTNASC AS DataNascimento, A9A.DtContrat AS DataAdmissao, A9A.DtDeslig AS DataDemissao, A7A.ANO FROM AFPAI09A A9A INNER JOIN AFPAI07A A7A ON A7A.CODEMP = A9A.CODEMP AND A7A.CODFIRMA = A9A.CODFIRMA AND A7A.CHAPA = A9A.CHAPA WHERE A9A.CODEMP = @Empresa AND A9A.CODFIRMA = @Firma AND A7A.ANO = @Ano AND A9A.CHAPA = @Codigo ORDER BY A9A.CHAPA ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Codigo = Codigo}).ToList()
            Return Autonomo
        Catch ex As Exception
            ' Errors are silent and return Nothing. No record gives an empty list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 counterpart of VerificaFuncionario. The joins, bound parameters and DISTINCT folding
    ''' are the same, and IDTipoCalculo is still spliced into the Movimento join as an integer
    ''' literal. The result is an empty list when the CHAPA has no AFPAI16 row for that year,
    ''' movement and type, and Nothing on error.
    ''' </summary>
    Public Function VerificaFuncionario_13(ByVal Codigo As String, ByVal Ano As Integer, ByVal Movimento As String, ByVal IDTipoCalculo As Integer) As List(Of FichaFinanceira)
        Try
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.PIS, A9.CPF, A9.RG, A9.NROPROF, A9.SERIEPROF, A9.DTNASC AS DataNascimento, A16.ANO, A16.MOVTO AS Movimento, M.IDTipoCalculo FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN Movimento M ON M.CodEmp = A16.CODEMP AND M.CodFirma = A16.CODFIRMA AND M.Ano = A16.ANO AND M.Mes = A16.MES AND M.Movto = A16.MOVTO AND M.IDTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.ANO = @Ano ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Movimento = Movimento, .Codigo = Codigo, .Ano = Ano}).ToList()
            Return Funcionario
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI20 counterpart of VerificaFuncionario, with the same joins, parameters and folding of
    ''' months into one row. Empty list means no match; Nothing means the query failed.
    ''' </summary>
    Public Function VerificaFuncionario_REC(ByVal Codigo As String, ByVal Ano As Integer, ByVal Movimento As String, ByVal IDTipoCalculo As Integer) As List(Of FichaFinanceira)
        Try
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.PIS, A9.CPF, A9.RG, A9.NROPROF, A9.SERIEPROF, A9.DTNASC AS DataNascimento, A20.ANO, A20.MOVTO AS Movimento, M.IDTipoCalculo FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN Movimento M ON M.CodEmp = A20.CODEMP AND M.CodFirma = A20.CODFIRMA AND M.Ano = A20.ANO AND M.Mes = A20.MES AND M.Movto = A20.MOVTO AND M.IDTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.MOVTO = @Movimento AND A20.CHAPA = @Codigo AND A20.ANO = @Ano ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Movimento = Movimento, .Codigo = Codigo, .Ano = Ano}).ToList()
            Return Funcionario
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Pivots AFPAI12 for one CHAPA, year and movement into one row per item code, CODVENDES,
    ''' sorted by item. Twenty-four correlated subqueries each read one month from MES 1 to 12.
    ''' Twelve read VALVENDES as valorJan to ValorDez and twelve read HVENDES as HorasJan to
    ''' HorasDez. A month with no matching row gives NULL for that column. Dapper matches column
    ''' names to members ignoring case, so "valorJan" binds like the others.
    ''' </summary>
    Public Function VerificaItemCalculo(ByVal codigo As String, ByVal Ano As Integer, ByVal Movimento As Integer, ByVal IDTipoCalculo As Integer)
        Try
            ' Each subquery declares its own Movimento alias M, which hides the outer M inside it.
            ' It re-applies the IdTipoCalculo filter, so only months whose Movimento row has the
            ' requested type give a value. If a month holds two different values for one item, the
            ' scalar subquery returns two rows, the statement fails and the method returns
            ' Nothing. The INNER JOIN to AFPAI03 only decides which items appear, since the
            ' subqueries read every month regardless. The LEFT JOIN to VALORES adds no columns,
            ' and its repeated rows collapse under DISTINCT.
            Dim ItemCalculo As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
	            A12.CHAPA AS CODIGO,
	            A12.CODVENDES AS Item,	                       
	            A12.ANO,               
                (SELECT DISTINCT A12Jan.VALVENDES FROM AFPAI12 A12Jan INNER JOIN Movimento M ON M.Codemp = A12Jan.Codemp AND M.codfirma = A12Jan.codfirma AND M.Ano = A12Jan.ano AND M.Mes = A12Jan.mes AND M.movto = A12Jan.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Jan.CODEMP AND A12.CODFIRMA = A12Jan.CODFIRMA AND A12.ANO = A12Jan.ANO AND A12.CODVENDES = A12Jan.CODVENDES AND A12.CHAPA = A12Jan.CHAPA AND A12.MOVTO = A12Jan.MOVTO AND A12Jan.MES = 1) as valorJan,
                (SELECT DISTINCT A12Fev.VALVENDES FROM AFPAI12 A12Fev INNER JOIN Movimento M ON M.Codemp = A12Fev.Codemp AND M.codfirma = A12Fev.codfirma AND M.Ano = A12Fev.ano AND M.Mes = A12Fev.mes AND M.movto = A12Fev.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Fev.CODEMP AND A12.CODFIRMA = A12Fev.CODFIRMA AND A12.ANO = A12Fev.ANO AND A12.CODVENDES = A12Fev.CODVENDES AND A12.CHAPA = A12Fev.CHAPA AND A12.MOVTO = A12Fev.MOVTO AND A12Fev.MES = 2) as ValorFev,
                (SELECT DISTINCT A12Mar.VALVENDES FROM AFPAI12 A12Mar INNER JOIN Movimento M ON M.Codemp = A12Mar.Codemp AND M.codfirma = A12Mar.codfirma AND M.Ano = A12Mar.ano AND M.Mes = A12Mar.mes AND M.movto = A12Mar.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Mar.CODEMP AND A12.CODFIRMA = A12Mar.CODFIRMA AND A12.ANO = A12Mar.ANO AND A12.CODVENDES = A12Mar.CODVENDES AND A12.CHAPA = A12Mar.CHAPA AND A12.MOVTO = A12Mar.MOVTO AND A12Mar.MES = 3) as ValorMar,
                (SELECT DISTINCT A12Abr.VALVENDES FROM AFPAI12 A12Abr INNER JOIN Movimento M ON M.Codemp = A12Abr.Codemp AND M.codfirma = A12Abr.codfirma AND M.Ano = A12Abr.ano AND M.Mes = A12Abr.mes AND M.movto = A12Abr.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Abr.CODEMP AND A12.CODFIRMA = A12Abr.CODFIRMA AND A12.ANO = A12Abr.ANO AND A12.CODVENDES = A12Abr.CODVENDES AND A12.CHAPA = A12Abr.CHAPA AND A12.MOVTO = A12Abr.MOVTO AND A12Abr.MES = 4) as ValorAbr,
                (SELECT DISTINCT A12Mai.VALVENDES FROM AFPAI12 A12Mai INNER JOIN Movimento M ON M.Codemp = A12Mai.Codemp AND M.codfirma = A12Mai.codfirma AND M.Ano = A12Mai.ano AND M.Mes = A12Mai.mes AND M.movto = A12Mai.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Mai.CODEMP AND A12.CODFIRMA = A12Mai.CODFIRMA AND A12.ANO = A12Mai.ANO AND A12.CODVENDES = A12Mai.CODVENDES AND A12.CHAPA = A12Mai.CHAPA AND A12.MOVTO = A12Mai.MOVTO AND A12Mai.MES = 5) as ValorMai,
                (SELECT DISTINCT A12Jun.VALVENDES FROM AFPAI12 A12Jun INNER JOIN Movimento M ON M.Codemp = A12Jun.Codemp AND M.codfirma = A12Jun.codfirma AND M.Ano = A12Jun.ano AND M.Mes = A12Jun.mes AND M.movto = A12Jun.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Jun.CODEMP AND A12.CODFIRMA = A12Jun.CODFIRMA AND A12.ANO = A12Jun.ANO AND A12.CODVENDES = A12Jun.CODVENDES AND A12.CHAPA = A12Jun.CHAPA AND A12.MOVTO = A12Jun.MOVTO AND A12Jun.MES = 6) as ValorJun,
                (SELECT DISTINCT A12Jul.VALVENDES FROM AFPAI12 A12Jul INNER JOIN Movimento M ON M.Codemp = A12Jul.Codemp AND M.codfirma = A12Jul.codfirma AND M.Ano = A12Jul.ano AND M.Mes = A12Jul.mes AND M.movto = A12Jul.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Jul.CODEMP AND A12.CODFIRMA = A12Jul.CODFIRMA AND A12.ANO = A12Jul.ANO AND A12.CODVENDES = A12Jul.CODVENDES AND A12.CHAPA = A12Jul.CHAPA AND A12.MOVTO = A12Jul.MOVTO AND A12Jul.MES = 7) as ValorJul,
                (SELECT DISTINCT A12Ago.VALVENDES FROM AFPAI12 A12Ago INNER JOIN Movimento M ON M.Codemp = A12Ago.Codemp AND M.codfirma = A12Ago.codfirma AND M.Ano = A12Ago.ano AND M.Mes = A12Ago.mes AND M.movto = A12Ago.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Ago.CODEMP AND A12.CODFIRMA = A12Ago.CODFIRMA AND A12.ANO = A12Ago.ANO AND A12.CODVENDES = A12Ago.CODVENDES AND A12.CHAPA = A12Ago.CHAPA AND A12.MOVTO = A12Ago.MOVTO AND A12Ago.MES = 8) as ValorAgo,
                (SELECT DISTINCT A12Set.VALVENDES FROM AFPAI12 A12Set INNER JOIN Movimento M ON M.Codemp = A12Set.Codemp AND M.codfirma = A12Set.codfirma AND M.Ano = A12Set.ano AND M.Mes = A12Set.mes AND M.movto = A12Set.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Set.CODEMP AND A12.CODFIRMA = A12Set.CODFIRMA AND A12.ANO = A12Set.ANO AND A12.CODVENDES = A12Set.CODVENDES AND A12.CHAPA = A12Set.CHAPA AND A12.MOVTO = A12Set.MOVTO AND A12Set.MES = 9) as ValorSet,
                (SELECT DISTINCT A12Out.VALVENDES FROM AFPAI12 A12Out INNER JOIN Movimento M ON M.Codemp = A12Out.Codemp AND M.codfirma = A12Out.codfirma AND M.Ano = A12Out.ano AND M.Mes = A12Out.mes AND M.movto = A12Out.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Out.CODEMP AND A12.CODFIRMA = A12Out.CODFIRMA AND A12.ANO = A12Out.ANO AND A12.CODVENDES = A12Out.CODVENDES AND A12.CHAPA = A12Out.CHAPA AND A12.MOVTO = A12Out.MOVTO AND A12Out.MES = 10) as ValorOut,
                (SELECT DISTINCT A12Nov.VALVENDES FROM AFPAI12 A12Nov INNER JOIN Movimento M ON M.Codemp = A12Nov.Codemp AND M.codfirma = A12Nov.codfirma AND M.Ano = A12Nov.ano AND M.Mes = A12Nov.mes AND M.movto = A12Nov.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Nov.CODEMP AND A12.CODFIRMA = A12Nov.CODFIRMA AND A12.ANO = A12Nov.ANO AND A12.CODVENDES = A12Nov.CODVENDES AND A12.CHAPA = A12Nov.CHAPA AND A12.MOVTO = A12Nov.MOVTO AND A12Nov.MES = 11) as ValorNov,
                (SELECT DISTINCT A12Dez.VALVENDES FROM AFPAI12 A12Dez INNER JOIN Movimento M ON M.Codemp = A12Dez.Codemp AND M.codfirma = A12Dez.codfirma AND M.Ano = A12Dez.ano AND M.Mes = A12Dez.mes AND M.movto = A12Dez.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Dez.CODEMP AND A12.CODFIRMA = A12Dez.CODFIRMA AND A12.ANO = A12Dez.ANO AND A12.CODVENDES = A12Dez.CODVENDES AND A12.CHAPA = A12Dez.CHAPA AND A12.MOVTO = A12Dez.MOVTO AND A12Dez.MES = 12) as ValorDez,
                (SELECT DISTINCT A12Jan.HVENDES FROM AFPAI12 A12Jan INNER JOIN Movimento M ON M.Codemp = A12Jan.Codemp AND M.codfirma = A12Jan.codfirma AND M.Ano = A12Jan.ano AND M.Mes = A12Jan.mes AND M.movto = A12Jan.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Jan.CODEMP AND A12.CODFIRMA = A12Jan.CODFIRMA AND A12.ANO = A12Jan.ANO AND A12.CODVENDES = A12Jan.CODVENDES AND A12.CHAPA = A12Jan.CHAPA AND A12.MOVTO = A12Jan.MOVTO AND A12Jan.MES = 1) as HorasJan,
                (SELECT DISTINCT A12Fev.HVENDES FROM AFPAI12 A12Fev INNER JOIN Movimento M ON M.Codemp = A12Fev.Codemp AND M.codfirma = A12Fev.codfirma AND M.Ano = A12Fev.ano AND M.Mes = A12Fev.mes AND M.movto = A12Fev.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Fev.CODEMP AND A12.CODFIRMA = A12Fev.CODFIRMA AND A12.ANO = A12Fev.ANO AND A12.CODVENDES = A12Fev.CODVENDES AND A12.CHAPA = A12Fev.CHAPA AND A12.MOVTO = A12Fev.MOVTO AND A12Fev.MES = 2) as HorasFev,
                (SELECT DISTINCT A12Mar.HVENDES FROM AFPAI12 A12Mar INNER JOIN Movimento M ON M.Codemp = A12Mar.Codemp AND M.codfirma = A12Mar.codfirma AND M.Ano = A12Mar.ano AND M.Mes = A12Mar.mes AND M.movto = A12Mar.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Mar.CODEMP AND A12.CODFIRMA = A12Mar.CODFIRMA AND A12.ANO = A12Mar.ANO AND A12.CODVENDES = A12Mar.CODVENDES AND A12.CHAPA = A12Mar.CHAPA AND A12.MOVTO = A12Mar.MOVTO AND A12Mar.MES = 3) as HorasMar,
                (SELECT DISTINCT A12Abr.HVENDES FROM AFPAI12 A12Abr INNER JOIN Movimento M ON M.Codemp = A12Abr.Codemp AND M.codfirma = A12Abr.codfirma AND M.Ano = A12Abr.ano AND M.Mes = A12Abr.mes AND M.movto = A12Abr.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Abr.CODEMP AND A12.CODFIRMA = A12Abr.CODFIRMA AND A12.ANO = A12Abr.ANO AND A12.CODVENDES = A12Abr.CODVENDES AND A12.CHAPA = A12Abr.CHAPA AND A12.MOVTO = A12Abr.MOVTO AND A12Abr.MES = 4) as HorasAbr,
                (SELECT DISTINCT A12Mai.HVENDES FROM AFPAI12 A12Mai INNER JOIN Movimento M ON M.Codemp = A12Mai.Codemp AND M.codfirma = A12Mai.codfirma AND M.Ano = A12Mai.ano AND M.Mes = A12Mai.mes AND M.movto = A12Mai.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Mai.CODEMP AND A12.CODFIRMA = A12Mai.CODFIRMA AND A12.ANO = A12Mai.ANO AND A12.CODVENDES = A12Mai.CODVENDES AND A12.CHAPA = A12Mai.CHAPA AND A12.MOVTO = A12Mai.MOVTO AND A12Mai.MES = 5) as HorasMai,
                (SELECT DISTINCT A12Jun.HVENDES FROM AFPAI12 A12Jun INNER JOIN Movimento M ON M.Codemp = A12Jun.Codemp AND M.codfirma = A12Jun.codfirma AND M.Ano = A12Jun.ano AND M.Mes = A12Jun.mes AND M.movto = A12Jun.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Jun.CODEMP AND A12.CODFIRMA = A12Jun.CODFIRMA AND A12.ANO = A12Jun.ANO AND A12.CODVENDES = A12Jun.CODVENDES AND A12.CHAPA = A12Jun.CHAPA AND A12.MOVTO = A12Jun.MOVTO AND A12Jun.MES = 6) as HorasJun,
                (SELECT DISTINCT A12Jul.HVENDES FROM AFPAI12 A12Jul INNER JOIN Movimento M ON M.Codemp = A12Jul.Codemp AND M.codfirma = A12Jul.codfirma AND M.Ano = A12Jul.ano AND M.Mes = A12Jul.mes AND M.movto = A12Jul.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Jul.CODEMP AND A12.CODFIRMA = A12Jul.CODFIRMA AND A12.ANO = A12Jul.ANO AND A12.CODVENDES = A12Jul.CODVENDES AND A12.CHAPA = A12Jul.CHAPA AND A12.MOVTO = A12Jul.MOVTO AND A12Jul.MES = 7) as HorasJul,
                (SELECT DISTINCT A12Ago.HVENDES FROM AFPAI12 A12Ago INNER JOIN Movimento M ON M.Codemp = A12Ago.Codemp AND M.codfirma = A12Ago.codfirma AND M.Ano = A12Ago.ano AND M.Mes = A12Ago.mes AND M.movto = A12Ago.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Ago.CODEMP AND A12.CODFIRMA = A12Ago.CODFIRMA AND A12.ANO = A12Ago.ANO AND A12.CODVENDES = A12Ago.CODVENDES AND A12.CHAPA = A12Ago.CHAPA AND A12.MOVTO = A12Ago.MOVTO AND A12Ago.MES = 8) as HorasAgo,
                (SELECT DISTINCT A12Set.HVENDES FROM AFPAI12 A12Set INNER JOIN Movimento M ON M.Codemp = A12Set.Codemp AND M.codfirma = A12Set.codfirma AND M.Ano = A12Set.ano AND M.Mes = A12Set.mes AND M.movto = A12Set.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Set.CODEMP AND A12.CODFIRMA = A12Set.CODFIRMA AND A12.ANO = A12Set.ANO AND A12.CODVENDES = A12Set.CODVENDES AND A12.CHAPA = A12Set.CHAPA AND A12.MOVTO = A12Set.MOVTO AND A12Set.MES = 9) as HorasSet,
                (SELECT DISTINCT A12Out.HVENDES FROM AFPAI12 A12Out INNER JOIN Movimento M ON M.Codemp = A12Out.Codemp AND M.codfirma = A12Out.codfirma AND M.Ano = A12Out.ano AND M.Mes = A12Out.mes AND M.movto = A12Out.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Out.CODEMP AND A12.CODFIRMA = A12Out.CODFIRMA AND A12.ANO = A12Out.ANO AND A12.CODVENDES = A12Out.CODVENDES AND A12.CHAPA = A12Out.CHAPA AND A12.MOVTO = A12Out.MOVTO AND A12Out.MES = 10) as HorasOut,
                (SELECT DISTINCT A12Nov.HVENDES FROM AFPAI12 A12Nov INNER JOIN Movimento M ON M.Codemp = A12Nov.Codemp AND M.codfirma = A12Nov.codfirma AND M.Ano = A12Nov.ano AND M.Mes = A12Nov.mes AND M.movto = A12Nov.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Nov.CODEMP AND A12.CODFIRMA = A12Nov.CODFIRMA AND A12.ANO = A12Nov.ANO AND A12.CODVENDES = A12Nov.CODVENDES AND A12.CHAPA = A12Nov.CHAPA AND A12.MOVTO = A12Nov.MOVTO AND A12Nov.MES = 11) as HorasNov,
                (SELECT DISTINCT A12Dez.HVENDES FROM AFPAI12 A12Dez INNER JOIN Movimento M ON M.Codemp = A12Dez.Codemp AND M.codfirma = A12Dez.codfirma AND M.Ano = A12Dez.ano AND M.Mes = A12Dez.mes AND M.movto = A12Dez.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A12.CODEMP = A12Dez.CODEMP AND A12.CODFIRMA = A12Dez.CODFIRMA AND A12.ANO = A12Dez.ANO AND A12.CODVENDES = A12Dez.CODVENDES AND A12.CHAPA = A12Dez.CHAPA AND A12.MOVTO = A12Dez.MOVTO AND A12Dez.MES = 12) as HorasDez
                FROM
                 	AFPAI12 A12
                 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP
                 AND A3.CODFIRMA = A12.CODFIRMA
                 AND A3.ANO = A12.ANO
                 AND A3.MES = A12.MES
                 AND A3.CODVENDES = A12.CODVENDES
                 LEFT JOIN VALORES V ON V.CODEMP = A12.CODEMP
                 AND V.CODFIRMA = A12.CODFIRMA
                 AND V.ANO = A12.ANO
                 AND V.MES = A12.MES
                 AND V.CHAPA = A12.CHAPA
                 INNER JOIN Movimento M ON M.CodEmp = A12.CODEMP
                 AND M.CodFirma = A12.CODFIRMA 
                 AND M.Ano = A12.ANO 
                 AND M.Mes = A12.MES 
                 AND M.Movto = A12.MOVTO 
                 AND M.IDTipoCalculo = " & IDTipoCalculo & "
                 WHERE
                 	A12.CODEMP = @Empresa
                 AND A12.CODFIRMA = @Firma
                 AND A12.ANO = @Ano
                 AND A12.CHAPA = @Codigo
                 AND A12.MOVTO = @Movimento
                 ORDER BY
                 	A12.CHAPA,
                 	A12.CODVENDES", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Movimento = Movimento, .codigo = codigo}).ToList()
            ' An empty list means the CHAPA has no AFPAI12 row for that year, movement and type.
            ' Nothing means the query failed, and no message is shown.
            Return ItemCalculo
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Pivots AFPAI07A for one CHAPA and year into a single row of twelve monthly values, valorJan
    ''' to ValorDez. Valor names the column to read and is spliced into every subquery. Example:
    ''' Valor "X" produces "SELECT DISTINCT A7AJan.X FROM AFPAI07A A7AJan ...". Valor must therefore
    ''' be a bare column name that exists in AFPAI07A, otherwise the statement fails and Nothing
    ''' comes back. There is no movement or calculation-type filter and no Horas columns.
    ''' </summary>
    Public Function VerificaItemCalculoAutonomo(ByVal codigo As String, ByVal Ano As Integer, ByVal Valor As String)
        Try
            ' The outer query has one row per month, but only CHAPA, ANO and the twelve computed
            ' values are selected. DISTINCT therefore folds them into one row, and FirstOrDefault
            ' takes it. Two different values of the chosen column in the same month make that
            ' subquery fail.
            Dim ItemCalculoAutonomo As FichaFinanceira = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
            	A7A.CHAPA AS CODIGO,
            	A7A.ANO,
            (SELECT DISTINCT A7AJan." & Valor & " FROM AFPAI07A A7AJan WHERE A7A.CODEMP = A7AJan.CODEMP AND A7A.CODFIRMA = A7AJan.CODFIRMA AND A7A.ANO = A7AJan.ANO AND A7A.CHAPA = A7AJan.CHAPA AND A7AJan.MES = 1) as valorJan,
            (SELECT DISTINCT A7AFev." & Valor & " FROM AFPAI07A A7AFev WHERE A7A.CODEMP = A7AFev.CODEMP AND A7A.CODFIRMA = A7AFev.CODFIRMA AND A7A.ANO = A7AFev.ANO AND A7A.CHAPA = A7AFev.CHAPA AND A7AFev.MES = 2) as ValorFev,
            (SELECT DISTINCT A7AMar." & Valor & " FROM AFPAI07A A7AMar WHERE A7A.CODEMP = A7AMar.CODEMP AND A7A.CODFIRMA = A7AMar.CODFIRMA AND A7A.ANO = A7AMar.ANO AND A7A.CHAPA = A7AMar.CHAPA AND A7AMar.MES = 3) as ValorMar,
            (SELECT DISTINCT A7AAbr." & Valor & " FROM AFPAI07A A7AAbr WHERE A7A.CODEMP = A7AAbr.CODEMP AND A7A.CODFIRMA = A7AAbr.CODFIRMA AND A7A.ANO = A7AAbr.ANO AND A7A.CHAPA = A7AAbr.CHAPA AND A7AAbr.MES = 4) as ValorAbr,
            (SELECT DISTINCT A7AMai." & Valor & " FROM AFPAI07A A7AMai WHERE A7A.CODEMP = A7AMai.CODEMP AND A7A.CODFIRMA = A7AMai.CODFIRMA AND A7A.ANO = A7AMai.ANO AND A7A.CHAPA = A7AMai.CHAPA AND A7AMai.MES = 5) as ValorMai,
            (SELECT DISTINCT A7AJun." & Valor & " FROM AFPAI07A A7AJun WHERE A7A.CODEMP = A7AJun.CODEMP AND A7A.CODFIRMA = A7AJun.CODFIRMA AND A7A.ANO = A7AJun.ANO AND A7A.CHAPA = A7AJun.CHAPA AND A7AJun.MES = 6) as ValorJun,
            (SELECT DISTINCT A7AJul." & Valor & " FROM AFPAI07A A7AJul WHERE A7A.CODEMP = A7AJul.CODEMP AND A7A.CODFIRMA = A7AJul.CODFIRMA AND A7A.ANO = A7AJul.ANO AND A7A.CHAPA = A7AJul.CHAPA AND A7AJul.MES = 7) as ValorJul,
            (SELECT DISTINCT A7AAgo." & Valor & " FROM AFPAI07A A7AAgo WHERE A7A.CODEMP = A7AAgo.CODEMP AND A7A.CODFIRMA = A7AAgo.CODFIRMA AND A7A.ANO = A7AAgo.ANO AND A7A.CHAPA = A7AAgo.CHAPA AND A7AAgo.MES = 8) as ValorAgo,
            (SELECT DISTINCT A7ASet." & Valor & " FROM AFPAI07A A7ASet WHERE A7A.CODEMP = A7ASet.CODEMP AND A7A.CODFIRMA = A7ASet.CODFIRMA AND A7A.ANO = A7ASet.ANO AND A7A.CHAPA = A7ASet.CHAPA AND A7ASet.MES = 9) as ValorSet,
            (SELECT DISTINCT A7AOut." & Valor & " FROM AFPAI07A A7AOut WHERE A7A.CODEMP = A7AOut.CODEMP AND A7A.CODFIRMA = A7AOut.CODFIRMA AND A7A.ANO = A7AOut.ANO AND A7A.CHAPA = A7AOut.CHAPA AND A7AOut.MES = 10) as ValorOut,
            (SELECT DISTINCT A7ANov." & Valor & " FROM AFPAI07A A7ANov WHERE A7A.CODEMP = A7ANov.CODEMP AND A7A.CODFIRMA = A7ANov.CODFIRMA AND A7A.ANO = A7ANov.ANO AND A7A.CHAPA = A7ANov.CHAPA AND A7ANov.MES = 11) as ValorNov,
            (SELECT DISTINCT A7ADez." & Valor & " FROM AFPAI07A A7ADez WHERE A7A.CODEMP = A7ADez.CODEMP AND A7A.CODFIRMA = A7ADez.CODFIRMA AND A7A.ANO = A7ADez.ANO AND A7A.CHAPA = A7ADez.CHAPA AND A7ADez.MES = 12) as ValorDez
            FROM
            	AFPAI07A A7A
            WHERE
            	A7A.CODEMP = @Empresa
            AND A7A.CODFIRMA = @Firma
            AND A7A.ANO = @Ano
            AND A7A.CHAPA = @Codigo
            ORDER BY
            	A7A.CHAPA  ", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .codigo = codigo}).FirstOrDefault()
            ' Unlike VerificaItemCalculo, which returns a list, this returns a single
            ' FichaFinanceira, or Nothing when the CHAPA has no AFPAI07A row that year or the
            ' query failed. The untyped return hides that difference from the compiler.
            Return ItemCalculoAutonomo
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of VerificaItemCalculo. It has the same twenty-four monthly subqueries, the
    ''' same AFPAI03, VALORES and Movimento joins and the same DISTINCT folding into one row per
    ''' item. The month, duplicate-value and calculation-type rules described there apply unchanged;
    ''' only the table and alias differ.
    ''' </summary>
    Public Function VerificaItemCalculo_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Movimento As Integer, ByVal IDTipoCalculo As Integer)
        Try
            ' Movimento is an Integer here, while the employee lookups take it as a String. A
            ' caller chaining the two converts the movement code between them.
            Dim ItemCalculo13 As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
	            A16.CHAPA AS CODIGO,
	            A16.CODVENDES AS Item,	                     
	            A16.ANO,
                (SELECT DISTINCT A16Jan.VALVENDES FROM AFPAI16 A16Jan INNER JOIN Movimento M ON M.Codemp = A16Jan.Codemp AND M.codfirma = A16Jan.codfirma AND M.Ano = A16Jan.ano AND M.Mes = A16Jan.mes AND M.movto = A16Jan.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Jan.CODEMP AND A16.CODFIRMA = A16Jan.CODFIRMA AND A16.ANO = A16Jan.ANO AND A16.CODVENDES = A16Jan.CODVENDES AND A16.CHAPA = A16Jan.CHAPA AND A16.MOVTO = A16Jan.MOVTO AND A16Jan.MES = 1) as valorJan,
                (SELECT DISTINCT A16Fev.VALVENDES FROM AFPAI16 A16Fev INNER JOIN Movimento M ON M.Codemp = A16Fev.Codemp AND M.codfirma = A16Fev.codfirma AND M.Ano = A16Fev.ano AND M.Mes = A16Fev.mes AND M.movto = A16Fev.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Fev.CODEMP AND A16.CODFIRMA = A16Fev.CODFIRMA AND A16.ANO = A16Fev.ANO AND A16.CODVENDES = A16Fev.CODVENDES AND A16.CHAPA = A16Fev.CHAPA AND A16.MOVTO = A16Fev.MOVTO AND A16Fev.MES = 2) as ValorFev,
                (SELECT DISTINCT A16Mar.VALVENDES FROM AFPAI16 A16Mar INNER JOIN Movimento M ON M.Codemp = A16Mar.Codemp AND M.codfirma = A16Mar.codfirma AND M.Ano = A16Mar.ano AND M.Mes = A16Mar.mes AND M.movto = A16Mar.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Mar.CODEMP AND A16.CODFIRMA = A16Mar.CODFIRMA AND A16.ANO = A16Mar.ANO AND A16.CODVENDES = A16Mar.CODVENDES AND A16.CHAPA = A16Mar.CHAPA AND A16.MOVTO = A16Mar.MOVTO AND A16Mar.MES = 3) as ValorMar,
                (SELECT DISTINCT A16Abr.VALVENDES FROM AFPAI16 A16Abr INNER JOIN Movimento M ON M.Codemp = A16Abr.Codemp AND M.codfirma = A16Abr.codfirma AND M.Ano = A16Abr.ano AND M.Mes = A16Abr.mes AND M.movto = A16Abr.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Abr.CODEMP AND A16.CODFIRMA = A16Abr.CODFIRMA AND A16.ANO = A16Abr.ANO AND A16.CODVENDES = A16Abr.CODVENDES AND A16.CHAPA = A16Abr.CHAPA AND A16.MOVTO = A16Abr.MOVTO AND A16Abr.MES = 4) as ValorAbr,
                (SELECT DISTINCT A16Mai.VALVENDES FROM AFPAI16 A16Mai INNER JOIN Movimento M ON M.Codemp = A16Mai.Codemp AND M.codfirma = A16Mai.codfirma AND M.Ano = A16Mai.ano AND M.Mes = A16Mai.mes AND M.movto = A16Mai.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Mai.CODEMP AND A16.CODFIRMA = A16Mai.CODFIRMA AND A16.ANO = A16Mai.ANO AND A16.CODVENDES = A16Mai.CODVENDES AND A16.CHAPA = A16Mai.CHAPA AND A16.MOVTO = A16Mai.MOVTO AND A16Mai.MES = 5) as ValorMai,
                (SELECT DISTINCT A16Jun.VALVENDES FROM AFPAI16 A16Jun INNER JOIN Movimento M ON M.Codemp = A16Jun.Codemp AND M.codfirma = A16Jun.codfirma AND M.Ano = A16Jun.ano AND M.Mes = A16Jun.mes AND M.movto = A16Jun.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Jun.CODEMP AND A16.CODFIRMA = A16Jun.CODFIRMA AND A16.ANO = A16Jun.ANO AND A16.CODVENDES = A16Jun.CODVENDES AND A16.CHAPA = A16Jun.CHAPA AND A16.MOVTO = A16Jun.MOVTO AND A16Jun.MES = 6) as ValorJun,
                (SELECT DISTINCT A16Jul.VALVENDES FROM AFPAI16 A16Jul INNER JOIN Movimento M ON M.Codemp = A16Jul.Codemp AND M.codfirma = A16Jul.codfirma AND M.Ano = A16Jul.ano AND M.Mes = A16Jul.mes AND M.movto = A16Jul.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Jul.CODEMP AND A16.CODFIRMA = A16Jul.CODFIRMA AND A16.ANO = A16Jul.ANO AND A16.CODVENDES = A16Jul.CODVENDES AND A16.CHAPA = A16Jul.CHAPA AND A16.MOVTO = A16Jul.MOVTO AND A16Jul.MES = 7) as ValorJul,
                (SELECT DISTINCT A16Ago.VALVENDES FROM AFPAI16 A16Ago INNER JOIN Movimento M ON M.Codemp = A16Ago.Codemp AND M.codfirma = A16Ago.codfirma AND M.Ano = A16Ago.ano AND M.Mes = A16Ago.mes AND M.movto = A16Ago.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Ago.CODEMP AND A16.CODFIRMA = A16Ago.CODFIRMA AND A16.ANO = A16Ago.ANO AND A16.CODVENDES = A16Ago.CODVENDES AND A16.CHAPA = A16Ago.CHAPA AND A16.MOVTO = A16Ago.MOVTO AND A16Ago.MES = 8) as ValorAgo,
                (SELECT DISTINCT A16Set.VALVENDES FROM AFPAI16 A16Set INNER JOIN Movimento M ON M.Codemp = A16Set.Codemp AND M.codfirma = A16Set.codfirma AND M.Ano = A16Set.ano AND M.Mes = A16Set.mes AND M.movto = A16Set.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Set.CODEMP AND A16.CODFIRMA = A16Set.CODFIRMA AND A16.ANO = A16Set.ANO AND A16.CODVENDES = A16Set.CODVENDES AND A16.CHAPA = A16Set.CHAPA AND A16.MOVTO = A16Set.MOVTO AND A16Set.MES = 9) as ValorSet,
                (SELECT DISTINCT A16Out.VALVENDES FROM AFPAI16 A16Out INNER JOIN Movimento M ON M.Codemp = A16Out.Codemp AND M.codfirma = A16Out.codfirma AND M.Ano = A16Out.ano AND M.Mes = A16Out.mes AND M.movto = A16Out.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Out.CODEMP AND A16.CODFIRMA = A16Out.CODFIRMA AND A16.ANO = A16Out.ANO AND A16.CODVENDES = A16Out.CODVENDES AND A16.CHAPA = A16Out.CHAPA AND A16.MOVTO = A16Out.MOVTO AND A16Out.MES = 10) as ValorOut,
                (SELECT DISTINCT A16Nov.VALVENDES FROM AFPAI16 A16Nov INNER JOIN Movimento M ON M.Codemp = A16Nov.Codemp AND M.codfirma = A16Nov.codfirma AND M.Ano = A16Nov.ano AND M.Mes = A16Nov.mes AND M.movto = A16Nov.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Nov.CODEMP AND A16.CODFIRMA = A16Nov.CODFIRMA AND A16.ANO = A16Nov.ANO AND A16.CODVENDES = A16Nov.CODVENDES AND A16.CHAPA = A16Nov.CHAPA AND A16.MOVTO = A16Nov.MOVTO AND A16Nov.MES = 11) as ValorNov,
                (SELECT DISTINCT A16Dez.VALVENDES FROM AFPAI16 A16Dez INNER JOIN Movimento M ON M.Codemp = A16Dez.Codemp AND M.codfirma = A16Dez.codfirma AND M.Ano = A16Dez.ano AND M.Mes = A16Dez.mes AND M.movto = A16Dez.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Dez.CODEMP AND A16.CODFIRMA = A16Dez.CODFIRMA AND A16.ANO = A16Dez.ANO AND A16.CODVENDES = A16Dez.CODVENDES AND A16.CHAPA = A16Dez.CHAPA AND A16.MOVTO = A16Dez.MOVTO AND A16Dez.MES = 12) as ValorDez,
                (SELECT DISTINCT A16Jan.HVENDES FROM AFPAI16 A16Jan INNER JOIN Movimento M ON M.Codemp = A16Jan.Codemp AND M.codfirma = A16Jan.codfirma AND M.Ano = A16Jan.ano AND M.Mes = A16Jan.mes AND M.movto = A16Jan.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Jan.CODEMP AND A16.CODFIRMA = A16Jan.CODFIRMA AND A16.ANO = A16Jan.ANO AND A16.CODVENDES = A16Jan.CODVENDES AND A16.CHAPA = A16Jan.CHAPA AND A16.MOVTO = A16Jan.MOVTO AND A16Jan.MES = 1) as HorasJan,
                (SELECT DISTINCT A16Fev.HVENDES FROM AFPAI16 A16Fev INNER JOIN Movimento M ON M.Codemp = A16Fev.Codemp AND M.codfirma = A16Fev.codfirma AND M.Ano = A16Fev.ano AND M.Mes = A16Fev.mes AND M.movto = A16Fev.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Fev.CODEMP AND A16.CODFIRMA = A16Fev.CODFIRMA AND A16.ANO = A16Fev.ANO AND A16.CODVENDES = A16Fev.CODVENDES AND A16.CHAPA = A16Fev.CHAPA AND A16.MOVTO = A16Fev.MOVTO AND A16Fev.MES = 2) as HorasFev,
                (SELECT DISTINCT A16Mar.HVENDES FROM AFPAI16 A16Mar INNER JOIN Movimento M ON M.Codemp = A16Mar.Codemp AND M.codfirma = A16Mar.codfirma AND M.Ano = A16Mar.ano AND M.Mes = A16Mar.mes AND M.movto = A16Mar.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Mar.CODEMP AND A16.CODFIRMA = A16Mar.CODFIRMA AND A16.ANO = A16Mar.ANO AND A16.CODVENDES = A16Mar.CODVENDES AND A16.CHAPA = A16Mar.CHAPA AND A16.MOVTO = A16Mar.MOVTO AND A16Mar.MES = 3) as HorasMar,
                (SELECT DISTINCT A16Abr.HVENDES FROM AFPAI16 A16Abr INNER JOIN Movimento M ON M.Codemp = A16Abr.Codemp AND M.codfirma = A16Abr.codfirma AND M.Ano = A16Abr.ano AND M.Mes = A16Abr.mes AND M.movto = A16Abr.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Abr.CODEMP AND A16.CODFIRMA = A16Abr.CODFIRMA AND A16.ANO = A16Abr.ANO AND A16.CODVENDES = A16Abr.CODVENDES AND A16.CHAPA = A16Abr.CHAPA AND A16.MOVTO = A16Abr.MOVTO AND A16Abr.MES = 4) as HorasAbr,
                (SELECT DISTINCT A16Mai.HVENDES FROM AFPAI16 A16Mai INNER JOIN Movimento M ON M.Codemp = A16Mai.Codemp AND M.codfirma = A16Mai.codfirma AND M.Ano = A16Mai.ano AND M.Mes = A16Mai.mes AND M.movto = A16Mai.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Mai.CODEMP AND A16.CODFIRMA = A16Mai.CODFIRMA AND A16.ANO = A16Mai.ANO AND A16.CODVENDES = A16Mai.CODVENDES AND A16.CHAPA = A16Mai.CHAPA AND A16.MOVTO = A16Mai.MOVTO AND A16Mai.MES = 5) as HorasMai,
                (SELECT DISTINCT A16Jun.HVENDES FROM AFPAI16 A16Jun INNER JOIN Movimento M ON M.Codemp = A16Jun.Codemp AND M.codfirma = A16Jun.codfirma AND M.Ano = A16Jun.ano AND M.Mes = A16Jun.mes AND M.movto = A16Jun.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Jun.CODEMP AND A16.CODFIRMA = A16Jun.CODFIRMA AND A16.ANO = A16Jun.ANO AND A16.CODVENDES = A16Jun.CODVENDES AND A16.CHAPA = A16Jun.CHAPA AND A16.MOVTO = A16Jun.MOVTO AND A16Jun.MES = 6) as HorasJun,
                (SELECT DISTINCT A16Jul.HVENDES FROM AFPAI16 A16Jul INNER JOIN Movimento M ON M.Codemp = A16Jul.Codemp AND M.codfirma = A16Jul.codfirma AND M.Ano = A16Jul.ano AND M.Mes = A16Jul.mes AND M.movto = A16Jul.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Jul.CODEMP AND A16.CODFIRMA = A16Jul.CODFIRMA AND A16.ANO = A16Jul.ANO AND A16.CODVENDES = A16Jul.CODVENDES AND A16.CHAPA = A16Jul.CHAPA AND A16.MOVTO = A16Jul.MOVTO AND A16Jul.MES = 7) as HorasJul,
                (SELECT DISTINCT A16Ago.HVENDES FROM AFPAI16 A16Ago INNER JOIN Movimento M ON M.Codemp = A16Ago.Codemp AND M.codfirma = A16Ago.codfirma AND M.Ano = A16Ago.ano AND M.Mes = A16Ago.mes AND M.movto = A16Ago.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Ago.CODEMP AND A16.CODFIRMA = A16Ago.CODFIRMA AND A16.ANO = A16Ago.ANO AND A16.CODVENDES = A16Ago.CODVENDES AND A16.CHAPA = A16Ago.CHAPA AND A16.MOVTO = A16Ago.MOVTO AND A16Ago.MES = 8) as HorasAgo,
                (SELECT DISTINCT A16Set.HVENDES FROM AFPAI16 A16Set INNER JOIN Movimento M ON M.Codemp = A16Set.Codemp AND M.codfirma = A16Set.codfirma AND M.Ano = A16Set.ano AND M.Mes = A16Set.mes AND M.movto = A16Set.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Set.CODEMP AND A16.CODFIRMA = A16Set.CODFIRMA AND A16.ANO = A16Set.ANO AND A16.CODVENDES = A16Set.CODVENDES AND A16.CHAPA = A16Set.CHAPA AND A16.MOVTO = A16Set.MOVTO AND A16Set.MES = 9) as HorasSet,
                (SELECT DISTINCT A16Out.HVENDES FROM AFPAI16 A16Out INNER JOIN Movimento M ON M.Codemp = A16Out.Codemp AND M.codfirma = A16Out.codfirma AND M.Ano = A16Out.ano AND M.Mes = A16Out.mes AND M.movto = A16Out.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Out.CODEMP AND A16.CODFIRMA = A16Out.CODFIRMA AND A16.ANO = A16Out.ANO AND A16.CODVENDES = A16Out.CODVENDES AND A16.CHAPA = A16Out.CHAPA AND A16.MOVTO = A16Out.MOVTO AND A16Out.MES = 10) as HorasOut,
                (SELECT DISTINCT A16Nov.HVENDES FROM AFPAI16 A16Nov INNER JOIN Movimento M ON M.Codemp = A16Nov.Codemp AND M.codfirma = A16Nov.codfirma AND M.Ano = A16Nov.ano AND M.Mes = A16Nov.mes AND M.movto = A16Nov.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Nov.CODEMP AND A16.CODFIRMA = A16Nov.CODFIRMA AND A16.ANO = A16Nov.ANO AND A16.CODVENDES = A16Nov.CODVENDES AND A16.CHAPA = A16Nov.CHAPA AND A16.MOVTO = A16Nov.MOVTO AND A16Nov.MES = 11) as HorasNov,
                (SELECT DISTINCT A16Dez.HVENDES FROM AFPAI16 A16Dez INNER JOIN Movimento M ON M.Codemp = A16Dez.Codemp AND M.codfirma = A16Dez.codfirma AND M.Ano = A16Dez.ano AND M.Mes = A16Dez.mes AND M.movto = A16Dez.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A16.CODEMP = A16Dez.CODEMP AND A16.CODFIRMA = A16Dez.CODFIRMA AND A16.ANO = A16Dez.ANO AND A16.CODVENDES = A16Dez.CODVENDES AND A16.CHAPA = A16Dez.CHAPA AND A16.MOVTO = A16Dez.MOVTO AND A16Dez.MES = 12) as HorasDez
                FROM
                 	AFPAI16 A16
                 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP
                 AND A3.CODFIRMA = A16.CODFIRMA
                 AND A3.ANO = A16.ANO
                 AND A3.MES = A16.MES
                 AND A3.CODVENDES = A16.CODVENDES
                 LEFT JOIN VALORES V ON V.CODEMP = A16.CODEMP
                 AND V.CODFIRMA = A16.CODFIRMA
                 AND V.ANO = A16.ANO
                 AND V.MES = A16.MES
                 AND V.CHAPA = A16.CHAPA
                 INNER JOIN Movimento M ON M.CodEmp = A16.CODEMP
                 AND M.CodFirma = A16.CODFIRMA 
                 AND M.Ano = A16.ANO 
                 AND M.Mes = A16.MES 
                 AND M.Movto = A16.MOVTO 
                 AND M.IDTipoCalculo = " & IDTipoCalculo & "
                 WHERE
                 	A16.CODEMP = @Empresa
                 AND A16.CODFIRMA = @Firma
                 AND A16.ANO = @Ano
                 AND A16.CHAPA = @Codigo
                 AND A16.MOVTO = @Movimento
                 ORDER BY
                 	A16.CHAPA,
                 	A16.CODVENDES", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Movimento = Movimento, .codigo = codigo}).ToList()
            ' Empty list when no AFPAI16 row matches; Nothing on error, with no message.
            Return ItemCalculo13
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI20 version of VerificaItemCalculo. It has the same monthly VALVENDES and HVENDES pivot,
    ''' the same joins and per-subquery IdTipoCalculo filter, and the same rule that two values in
    ''' one month make the query fail and return Nothing.
    ''' </summary>
    Public Function VerificaItemCalculo_REC(ByVal codigo As String, ByVal Ano As Integer, ByVal Movimento As Integer, ByVal IDTipoCalculo As Integer)
        Try
            ' The outer INNER JOIN to AFPAI03 again only controls which items are listed. Monthly
            ' values come from every AFPAI20 month of the item regardless of AFPAI03.
            Dim ItemCalculoREC As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
	            A20.CHAPA AS CODIGO,
	            A20.CODVENDES AS Item,	                     
	            A20.ANO,
                (SELECT DISTINCT A20Jan.VALVENDES FROM AFPAI20 A20Jan INNER JOIN Movimento M ON M.Codemp = A20Jan.Codemp AND M.codfirma = A20Jan.codfirma AND M.Ano = A20Jan.ano AND M.Mes = A20Jan.mes AND M.movto = A20Jan.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Jan.CODEMP AND A20.CODFIRMA = A20Jan.CODFIRMA AND A20.ANO = A20Jan.ANO AND A20.CODVENDES = A20Jan.CODVENDES AND A20.CHAPA = A20Jan.CHAPA AND A20.MOVTO = A20Jan.MOVTO AND A20Jan.MES = 1) as valorJan,
                (SELECT DISTINCT A20Fev.VALVENDES FROM AFPAI20 A20Fev INNER JOIN Movimento M ON M.Codemp = A20Fev.Codemp AND M.codfirma = A20Fev.codfirma AND M.Ano = A20Fev.ano AND M.Mes = A20Fev.mes AND M.movto = A20Fev.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Fev.CODEMP AND A20.CODFIRMA = A20Fev.CODFIRMA AND A20.ANO = A20Fev.ANO AND A20.CODVENDES = A20Fev.CODVENDES AND A20.CHAPA = A20Fev.CHAPA AND A20.MOVTO = A20Fev.MOVTO AND A20Fev.MES = 2) as ValorFev,
                (SELECT DISTINCT A20Mar.VALVENDES FROM AFPAI20 A20Mar INNER JOIN Movimento M ON M.Codemp = A20Mar.Codemp AND M.codfirma = A20Mar.codfirma AND M.Ano = A20Mar.ano AND M.Mes = A20Mar.mes AND M.movto = A20Mar.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Mar.CODEMP AND A20.CODFIRMA = A20Mar.CODFIRMA AND A20.ANO = A20Mar.ANO AND A20.CODVENDES = A20Mar.CODVENDES AND A20.CHAPA = A20Mar.CHAPA AND A20.MOVTO = A20Mar.MOVTO AND A20Mar.MES = 3) as ValorMar,
                (SELECT DISTINCT A20Abr.VALVENDES FROM AFPAI20 A20Abr INNER JOIN Movimento M ON M.Codemp = A20Abr.Codemp AND M.codfirma = A20Abr.codfirma AND M.Ano = A20Abr.ano AND M.Mes = A20Abr.mes AND M.movto = A20Abr.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Abr.CODEMP AND A20.CODFIRMA = A20Abr.CODFIRMA AND A20.ANO = A20Abr.ANO AND A20.CODVENDES = A20Abr.CODVENDES AND A20.CHAPA = A20Abr.CHAPA AND A20.MOVTO = A20Abr.MOVTO AND A20Abr.MES = 4) as ValorAbr,
                (SELECT DISTINCT A20Mai.VALVENDES FROM AFPAI20 A20Mai INNER JOIN Movimento M ON M.Codemp = A20Mai.Codemp AND M.codfirma = A20Mai.codfirma AND M.Ano = A20Mai.ano AND M.Mes = A20Mai.mes AND M.movto = A20Mai.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Mai.CODEMP AND A20.CODFIRMA = A20Mai.CODFIRMA AND A20.ANO = A20Mai.ANO AND A20.CODVENDES = A20Mai.CODVENDES AND A20.CHAPA = A20Mai.CHAPA AND A20.MOVTO = A20Mai.MOVTO AND A20Mai.MES = 5) as ValorMai,
                (SELECT DISTINCT A20Jun.VALVENDES FROM AFPAI20 A20Jun INNER JOIN Movimento M ON M.Codemp = A20Jun.Codemp AND M.codfirma = A20Jun.codfirma AND M.Ano = A20Jun.ano AND M.Mes = A20Jun.mes AND M.movto = A20Jun.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Jun.CODEMP AND A20.CODFIRMA = A20Jun.CODFIRMA AND A20.ANO = A20Jun.ANO AND A20.CODVENDES = A20Jun.CODVENDES AND A20.CHAPA = A20Jun.CHAPA AND A20.MOVTO = A20Jun.MOVTO AND A20Jun.MES = 6) as ValorJun,
                (SELECT DISTINCT A20Jul.VALVENDES FROM AFPAI20 A20Jul INNER JOIN Movimento M ON M.Codemp = A20Jul.Codemp AND M.codfirma = A20Jul.codfirma AND M.Ano = A20Jul.ano AND M.Mes = A20Jul.mes AND M.movto = A20Jul.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Jul.CODEMP AND A20.CODFIRMA = A20Jul.CODFIRMA AND A20.ANO = A20Jul.ANO AND A20.CODVENDES = A20Jul.CODVENDES AND A20.CHAPA = A20Jul.CHAPA AND A20.MOVTO = A20Jul.MOVTO AND A20Jul.MES = 7) as ValorJul,
                (SELECT DISTINCT A20Ago.VALVENDES FROM AFPAI20 A20Ago INNER JOIN Movimento M ON M.Codemp = A20Ago.Codemp AND M.codfirma = A20Ago.codfirma AND M.Ano = A20Ago.ano AND M.Mes = A20Ago.mes AND M.movto = A20Ago.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Ago.CODEMP AND A20.CODFIRMA = A20Ago.CODFIRMA AND A20.ANO = A20Ago.ANO AND A20.CODVENDES = A20Ago.CODVENDES AND A20.CHAPA = A20Ago.CHAPA AND A20.MOVTO = A20Ago.MOVTO AND A20Ago.MES = 8) as ValorAgo,
                (SELECT DISTINCT A20Set.VALVENDES FROM AFPAI20 A20Set INNER JOIN Movimento M ON M.Codemp = A20Set.Codemp AND M.codfirma = A20Set.codfirma AND M.Ano = A20Set.ano AND M.Mes = A20Set.mes AND M.movto = A20Set.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Set.CODEMP AND A20.CODFIRMA = A20Set.CODFIRMA AND A20.ANO = A20Set.ANO AND A20.CODVENDES = A20Set.CODVENDES AND A20.CHAPA = A20Set.CHAPA AND A20.MOVTO = A20Set.MOVTO AND A20Set.MES = 9) as ValorSet,
                (SELECT DISTINCT A20Out.VALVENDES FROM AFPAI20 A20Out INNER JOIN Movimento M ON M.Codemp = A20Out.Codemp AND M.codfirma = A20Out.codfirma AND M.Ano = A20Out.ano AND M.Mes = A20Out.mes AND M.movto = A20Out.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Out.CODEMP AND A20.CODFIRMA = A20Out.CODFIRMA AND A20.ANO = A20Out.ANO AND A20.CODVENDES = A20Out.CODVENDES AND A20.CHAPA = A20Out.CHAPA AND A20.MOVTO = A20Out.MOVTO AND A20Out.MES = 10) as ValorOut,
                (SELECT DISTINCT A20Nov.VALVENDES FROM AFPAI20 A20Nov INNER JOIN Movimento M ON M.Codemp = A20Nov.Codemp AND M.codfirma = A20Nov.codfirma AND M.Ano = A20Nov.ano AND M.Mes = A20Nov.mes AND M.movto = A20Nov.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Nov.CODEMP AND A20.CODFIRMA = A20Nov.CODFIRMA AND A20.ANO = A20Nov.ANO AND A20.CODVENDES = A20Nov.CODVENDES AND A20.CHAPA = A20Nov.CHAPA AND A20.MOVTO = A20Nov.MOVTO AND A20Nov.MES = 11) as ValorNov,
                (SELECT DISTINCT A20Dez.VALVENDES FROM AFPAI20 A20Dez INNER JOIN Movimento M ON M.Codemp = A20Dez.Codemp AND M.codfirma = A20Dez.codfirma AND M.Ano = A20Dez.ano AND M.Mes = A20Dez.mes AND M.movto = A20Dez.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Dez.CODEMP AND A20.CODFIRMA = A20Dez.CODFIRMA AND A20.ANO = A20Dez.ANO AND A20.CODVENDES = A20Dez.CODVENDES AND A20.CHAPA = A20Dez.CHAPA AND A20.MOVTO = A20Dez.MOVTO AND A20Dez.MES = 12) as ValorDez,
                (SELECT DISTINCT A20Jan.HVENDES FROM AFPAI20 A20Jan INNER JOIN Movimento M ON M.Codemp = A20Jan.Codemp AND M.codfirma = A20Jan.codfirma AND M.Ano = A20Jan.ano AND M.Mes = A20Jan.mes AND M.movto = A20Jan.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Jan.CODEMP AND A20.CODFIRMA = A20Jan.CODFIRMA AND A20.ANO = A20Jan.ANO AND A20.CODVENDES = A20Jan.CODVENDES AND A20.CHAPA = A20Jan.CHAPA AND A20.MOVTO = A20Jan.MOVTO AND A20Jan.MES = 1) as HorasJan,
                (SELECT DISTINCT A20Fev.HVENDES FROM AFPAI20 A20Fev INNER JOIN Movimento M ON M.Codemp = A20Fev.Codemp AND M.codfirma = A20Fev.codfirma AND M.Ano = A20Fev.ano AND M.Mes = A20Fev.mes AND M.movto = A20Fev.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Fev.CODEMP AND A20.CODFIRMA = A20Fev.CODFIRMA AND A20.ANO = A20Fev.ANO AND A20.CODVENDES = A20Fev.CODVENDES AND A20.CHAPA = A20Fev.CHAPA AND A20.MOVTO = A20Fev.MOVTO AND A20Fev.MES = 2) as HorasFev,
                (SELECT DISTINCT A20Mar.HVENDES FROM AFPAI20 A20Mar INNER JOIN Movimento M ON M.Codemp = A20Mar.Codemp AND M.codfirma = A20Mar.codfirma AND M.Ano = A20Mar.ano AND M.Mes = A20Mar.mes AND M.movto = A20Mar.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Mar.CODEMP AND A20.CODFIRMA = A20Mar.CODFIRMA AND A20.ANO = A20Mar.ANO AND A20.CODVENDES = A20Mar.CODVENDES AND A20.CHAPA = A20Mar.CHAPA AND A20.MOVTO = A20Mar.MOVTO AND A20Mar.MES = 3) as HorasMar,
                (SELECT DISTINCT A20Abr.HVENDES FROM AFPAI20 A20Abr INNER JOIN Movimento M ON M.Codemp = A20Abr.Codemp AND M.codfirma = A20Abr.codfirma AND M.Ano = A20Abr.ano AND M.Mes = A20Abr.mes AND M.movto = A20Abr.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Abr.CODEMP AND A20.CODFIRMA = A20Abr.CODFIRMA AND A20.ANO = A20Abr.ANO AND A20.CODVENDES = A20Abr.CODVENDES AND A20.CHAPA = A20Abr.CHAPA AND A20.MOVTO = A20Abr.MOVTO AND A20Abr.MES = 4) as HorasAbr,
                (SELECT DISTINCT A20Mai.HVENDES FROM AFPAI20 A20Mai INNER JOIN Movimento M ON M.Codemp = A20Mai.Codemp AND M.codfirma = A20Mai.codfirma AND M.Ano = A20Mai.ano AND M.Mes = A20Mai.mes AND M.movto = A20Mai.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Mai.CODEMP AND A20.CODFIRMA = A20Mai.CODFIRMA AND A20.ANO = A20Mai.ANO AND A20.CODVENDES = A20Mai.CODVENDES AND A20.CHAPA = A20Mai.CHAPA AND A20.MOVTO = A20Mai.MOVTO AND A20Mai.MES = 5) as HorasMai,
                (SELECT DISTINCT A20Jun.HVENDES FROM AFPAI20 A20Jun INNER JOIN Movimento M ON M.Codemp = A20Jun.Codemp AND M.codfirma = A20Jun.codfirma AND M.Ano = A20Jun.ano AND M.Mes = A20Jun.mes AND M.movto = A20Jun.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Jun.CODEMP AND A20.CODFIRMA = A20Jun.CODFIRMA AND A20.ANO = A20Jun.ANO AND A20.CODVENDES = A20Jun.CODVENDES AND A20.CHAPA = A20Jun.CHAPA AND A20.MOVTO = A20Jun.MOVTO AND A20Jun.MES = 6) as HorasJun,
                (SELECT DISTINCT A20Jul.HVENDES FROM AFPAI20 A20Jul INNER JOIN Movimento M ON M.Codemp = A20Jul.Codemp AND M.codfirma = A20Jul.codfirma AND M.Ano = A20Jul.ano AND M.Mes = A20Jul.mes AND M.movto = A20Jul.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Jul.CODEMP AND A20.CODFIRMA = A20Jul.CODFIRMA AND A20.ANO = A20Jul.ANO AND A20.CODVENDES = A20Jul.CODVENDES AND A20.CHAPA = A20Jul.CHAPA AND A20.MOVTO = A20Jul.MOVTO AND A20Jul.MES = 7) as HorasJul,
                (SELECT DISTINCT A20Ago.HVENDES FROM AFPAI20 A20Ago INNER JOIN Movimento M ON M.Codemp = A20Ago.Codemp AND M.codfirma = A20Ago.codfirma AND M.Ano = A20Ago.ano AND M.Mes = A20Ago.mes AND M.movto = A20Ago.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Ago.CODEMP AND A20.CODFIRMA = A20Ago.CODFIRMA AND A20.ANO = A20Ago.ANO AND A20.CODVENDES = A20Ago.CODVENDES AND A20.CHAPA = A20Ago.CHAPA AND A20.MOVTO = A20Ago.MOVTO AND A20Ago.MES = 8) as HorasAgo,
                (SELECT DISTINCT A20Set.HVENDES FROM AFPAI20 A20Set INNER JOIN Movimento M ON M.Codemp = A20Set.Codemp AND M.codfirma = A20Set.codfirma AND M.Ano = A20Set.ano AND M.Mes = A20Set.mes AND M.movto = A20Set.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Set.CODEMP AND A20.CODFIRMA = A20Set.CODFIRMA AND A20.ANO = A20Set.ANO AND A20.CODVENDES = A20Set.CODVENDES AND A20.CHAPA = A20Set.CHAPA AND A20.MOVTO = A20Set.MOVTO AND A20Set.MES = 9) as HorasSet,
                (SELECT DISTINCT A20Out.HVENDES FROM AFPAI20 A20Out INNER JOIN Movimento M ON M.Codemp = A20Out.Codemp AND M.codfirma = A20Out.codfirma AND M.Ano = A20Out.ano AND M.Mes = A20Out.mes AND M.movto = A20Out.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Out.CODEMP AND A20.CODFIRMA = A20Out.CODFIRMA AND A20.ANO = A20Out.ANO AND A20.CODVENDES = A20Out.CODVENDES AND A20.CHAPA = A20Out.CHAPA AND A20.MOVTO = A20Out.MOVTO AND A20Out.MES = 10) as HorasOut,
                (SELECT DISTINCT A20Nov.HVENDES FROM AFPAI20 A20Nov INNER JOIN Movimento M ON M.Codemp = A20Nov.Codemp AND M.codfirma = A20Nov.codfirma AND M.Ano = A20Nov.ano AND M.Mes = A20Nov.mes AND M.movto = A20Nov.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Nov.CODEMP AND A20.CODFIRMA = A20Nov.CODFIRMA AND A20.ANO = A20Nov.ANO AND A20.CODVENDES = A20Nov.CODVENDES AND A20.CHAPA = A20Nov.CHAPA AND A20.MOVTO = A20Nov.MOVTO AND A20Nov.MES = 11) as HorasNov,
                (SELECT DISTINCT A20Dez.HVENDES FROM AFPAI20 A20Dez INNER JOIN Movimento M ON M.Codemp = A20Dez.Codemp AND M.codfirma = A20Dez.codfirma AND M.Ano = A20Dez.ano AND M.Mes = A20Dez.mes AND M.movto = A20Dez.Movto AND M.IdTipoCalculo = " & IDTipoCalculo & " WHERE A20.CODEMP = A20Dez.CODEMP AND A20.CODFIRMA = A20Dez.CODFIRMA AND A20.ANO = A20Dez.ANO AND A20.CODVENDES = A20Dez.CODVENDES AND A20.CHAPA = A20Dez.CHAPA AND A20.MOVTO = A20Dez.MOVTO AND A20Dez.MES = 12) as HorasDez
                FROM
                 	AFPAI20 A20
                 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP
                 AND A3.CODFIRMA = A20.CODFIRMA
                 AND A3.ANO = A20.ANO
                 AND A3.MES = A20.MES
                 AND A3.CODVENDES = A20.CODVENDES
                 LEFT JOIN VALORES V ON V.CODEMP = A20.CODEMP
                 AND V.CODFIRMA = A20.CODFIRMA
                 AND V.ANO = A20.ANO
                 AND V.MES = A20.MES
                 AND V.CHAPA = A20.CHAPA
                 INNER JOIN Movimento M ON M.CodEmp = A20.CODEMP
                 AND M.CodFirma = A20.CODFIRMA 
                 AND M.Ano = A20.ANO 
                 AND M.Mes = A20.MES 
                 AND M.Movto = A20.MOVTO 
                 AND M.IDTipoCalculo = " & IDTipoCalculo & "
                 WHERE
                 	A20.CODEMP = @Empresa
                 AND A20.CODFIRMA = @Firma
                 AND A20.ANO = @Ano
                 AND A20.CHAPA = @Codigo
                 AND A20.MOVTO = @Movimento
                 ORDER BY
                 	A20.CHAPA,
                 	A20.CODVENDES", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Movimento = Movimento, .codigo = codigo}).ToList()
            ' Empty list when nothing matches; Nothing when the query throws.
            Return ItemCalculoREC
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds one row for a CHAPA, item and year from AFWAI07. Each monthly column, HorasJan to
    ''' HorasDez, holds QUANTIDADE and PARCELAS converted to text and joined by a hyphen. Example:
    ''' QUANTIDADE 3 and PARCELAS 12 give "3-12". The outer WHERE requires both to be nonzero, so
    ''' the row exists only if some month of the item has both nonzero. The subqueries lack that
    ''' filter, so other months still show their values, zeros included. Months with no row are
    ''' NULL.
    ''' </summary>
    Public Function VerificaParcelas(ByVal codigo As String, ByVal Item As String, ByVal Ano As Integer)
        Try
            ' These subqueries have no DISTINCT, so two AFWAI07 rows for the same month, item and
            ' CHAPA make the scalar subquery fail. The method then returns Nothing after its
            ' message. The outer DISTINCT folds the qualifying months into one row, because only
            ' CHAPA, CODVENDES and the month strings are selected, and FirstOrDefault takes that
            ' row.
            Dim Parcelas As FichaFinanceira = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
                                             CHAPA,
                                             CODVENDES,
                                             (SELECT CONVERT(VARCHAR(10),A7Jan.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Jan.PARCELAS) FROM AFWAI07 A7Jan WHERE A7.CODEMP = A7Jan.CODEMP AND A7.CODFIRMA = A7Jan.CODFIRMA AND A7.ANO = A7Jan.ANO AND A7.CODVENDES = A7Jan.CODVENDES AND A7.CHAPA = A7Jan.CHAPA AND A7Jan.MES = 1) AS HorasJan,
                                             (SELECT CONVERT(VARCHAR(10),A7Fev.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Fev.PARCELAS) FROM AFWAI07 A7Fev WHERE A7.CODEMP = A7Fev.CODEMP AND A7.CODFIRMA = A7Fev.CODFIRMA AND A7.ANO = A7Fev.ANO AND A7.CODVENDES = A7Fev.CODVENDES AND A7.CHAPA = A7Fev.CHAPA AND A7Fev.MES = 2) AS HorasFev,
                                             (SELECT CONVERT(VARCHAR(10),A7Mar.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Mar.PARCELAS) FROM AFWAI07 A7Mar WHERE A7.CODEMP = A7Mar.CODEMP AND A7.CODFIRMA = A7Mar.CODFIRMA AND A7.ANO = A7Mar.ANO AND A7.CODVENDES = A7Mar.CODVENDES AND A7.CHAPA = A7Mar.CHAPA AND A7Mar.MES = 3) AS HorasMar,
                                             (SELECT CONVERT(VARCHAR(10),A7Abr.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Abr.PARCELAS) FROM AFWAI07 A7Abr WHERE A7.CODEMP = A7Abr.CODEMP AND A7.CODFIRMA = A7Abr.CODFIRMA AND A7.ANO = A7Abr.ANO AND A7.CODVENDES = A7Abr.CODVENDES AND A7.CHAPA = A7Abr.CHAPA AND A7Abr.MES = 4) AS HorasAbr,
                                             (SELECT CONVERT(VARCHAR(10),A7Mai.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Mai.PARCELAS) FROM AFWAI07 A7Mai WHERE A7.CODEMP = A7Mai.CODEMP AND A7.CODFIRMA = A7Mai.CODFIRMA AND A7.ANO = A7Mai.ANO AND A7.CODVENDES = A7Mai.CODVENDES AND A7.CHAPA = A7Mai.CHAPA AND A7Mai.MES = 5) AS HorasMai,
                                             (SELECT CONVERT(VARCHAR(10),A7Jun.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Jun.PARCELAS) FROM AFWAI07 A7Jun WHERE A7.CODEMP = A7Jun.CODEMP AND A7.CODFIRMA = A7Jun.CODFIRMA AND A7.ANO = A7Jun.ANO AND A7.CODVENDES = A7Jun.CODVENDES AND A7.CHAPA = A7Jun.CHAPA AND A7Jun.MES = 6) AS HorasJun,
                                             (SELECT CONVERT(VARCHAR(10),A7Jul.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Jul.PARCELAS) FROM AFWAI07 A7Jul WHERE A7.CODEMP = A7Jul.CODEMP AND A7.CODFIRMA = A7Jul.CODFIRMA AND A7.ANO = A7Jul.ANO AND A7.CODVENDES = A7Jul.CODVENDES AND A7.CHAPA = A7Jul.CHAPA AND A7Jul.MES = 7) AS HorasJul,
                                             (SELECT CONVERT(VARCHAR(10),A7Ago.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Ago.PARCELAS) FROM AFWAI07 A7Ago WHERE A7.CODEMP = A7Ago.CODEMP AND A7.CODFIRMA = A7Ago.CODFIRMA AND A7.ANO = A7Ago.ANO AND A7.CODVENDES = A7Ago.CODVENDES AND A7.CHAPA = A7Ago.CHAPA AND A7Ago.MES = 8) AS HorasAgo,
                                             (SELECT CONVERT(VARCHAR(10),A7Set.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Set.PARCELAS) FROM AFWAI07 A7Set WHERE A7.CODEMP = A7Set.CODEMP AND A7.CODFIRMA = A7Set.CODFIRMA AND A7.ANO = A7Set.ANO AND A7.CODVENDES = A7Set.CODVENDES AND A7.CHAPA = A7Set.CHAPA AND A7Set.MES = 9) AS HorasSet,
                                             (SELECT CONVERT(VARCHAR(10),A7Out.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Out.PARCELAS) FROM AFWAI07 A7Out WHERE A7.CODEMP = A7Out.CODEMP AND A7.CODFIRMA = A7Out.CODFIRMA AND A7.ANO = A7Out.ANO AND A7.CODVENDES = A7Out.CODVENDES AND A7.CHAPA = A7Out.CHAPA AND A7Out.MES = 10) AS HorasOut,
                                             (SELECT CONVERT(VARCHAR(10),A7Nov.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Nov.PARCELAS) FROM AFWAI07 A7Nov WHERE A7.CODEMP = A7Nov.CODEMP AND A7.CODFIRMA = A7Nov.CODFIRMA AND A7.ANO = A7Nov.ANO AND A7.CODVENDES = A7Nov.CODVENDES AND A7.CHAPA = A7Nov.CHAPA AND A7Nov.MES = 11) AS HorasNov,
                                             (SELECT CONVERT(VARCHAR(10),A7Dez.QUANTIDADE)+ '-' + 	CONVERT(VARCHAR(10),A7Dez.PARCELAS) FROM AFWAI07 A7Dez WHERE A7.CODEMP = A7Dez.CODEMP AND A7.CODFIRMA = A7Dez.CODFIRMA AND A7.ANO = A7Dez.ANO AND A7.CODVENDES = A7Dez.CODVENDES AND A7.CHAPA = A7Dez.CHAPA AND A7Dez.MES = 12) AS HorasDez
                                             FROM
                                             	AFWAI07 A7
                                             WHERE
                                             	A7.CODEMP = @Empresa
                                             AND A7.CODFIRMA = @Firma
                                             AND A7.ANO = @Ano
                                             AND A7.CHAPA = @Codigo
                                             AND A7.QUANTIDADE <> 0
                                             AND A7.PARCELAS <> 0
                                             AND A7.CODVENDES = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Codigo = codigo, .Item = Item}).FirstOrDefault()
            ' Nothing covers both "no month with nonzero quantity and instalments" and a failure.
            ' Only the failure shows the message.
            Return Parcelas
        Catch ex As Exception
            MsgBox("Erro ao verificar Parcelas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns one row with SalarioJan to SalarioDez, each the SALARIO of that MES in AFPAI07 for
    ''' the CHAPA and year. A month without an AFPAI07 row is NULL. The outer query yields one row
    ''' per month, but only CHAPA and the twelve computed values are selected, so DISTINCT folds
    ''' them into one. FirstOrDefault returns that row, or Nothing when the year has no row for the
    ''' CHAPA.
    ''' </summary>
    Public Function VerificaSalContratual(ByVal codigo As String, ByVal Ano As Integer)
        Try
            ' DISTINCT inside each subquery lets repeated rows with the same SALARIO pass as one
            ' value. Two different salaries in the same month still make the statement fail.
            Dim SalarioContr As FichaFinanceira = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
                             	A7.CHAPA,
                             (SELECT DISTINCT A7Jan.SALARIO FROM AFPAI07 A7Jan WHERE A7.CODEMP = A7Jan.CODEMP AND A7.CODFIRMA = A7Jan.CODFIRMA AND A7.ANO = A7Jan.ANO AND A7.CHAPA = A7Jan.CHAPA AND A7Jan.MES = 1) as SalarioJan,
                             (SELECT DISTINCT A7Fev.SALARIO FROM AFPAI07 A7Fev WHERE A7.CODEMP = A7Fev.CODEMP AND A7.CODFIRMA = A7Fev.CODFIRMA AND A7.ANO = A7Fev.ANO AND A7.CHAPA = A7Fev.CHAPA AND A7Fev.MES = 2) as SalarioFev,
                             (SELECT DISTINCT A7Mar.SALARIO FROM AFPAI07 A7Mar WHERE A7.CODEMP = A7Mar.CODEMP AND A7.CODFIRMA = A7Mar.CODFIRMA AND A7.ANO = A7Mar.ANO AND A7.CHAPA = A7Mar.CHAPA AND A7Mar.MES = 3) as SalarioMar,
                             (SELECT DISTINCT A7Abr.SALARIO FROM AFPAI07 A7Abr WHERE A7.CODEMP = A7Abr.CODEMP AND A7.CODFIRMA = A7Abr.CODFIRMA AND A7.ANO = A7Abr.ANO AND A7.CHAPA = A7Abr.CHAPA AND A7Abr.MES = 4) as SalarioAbr,
                             (SELECT DISTINCT A7Mai.SALARIO FROM AFPAI07 A7Mai WHERE A7.CODEMP = A7Mai.CODEMP AND A7.CODFIRMA = A7Mai.CODFIRMA AND A7.ANO = A7Mai.ANO AND A7.CHAPA = A7Mai.CHAPA AND A7Mai.MES = 5) as SalarioMai,
                             (SELECT DISTINCT A7Jun.SALARIO FROM AFPAI07 A7Jun WHERE A7.CODEMP = A7Jun.CODEMP AND A7.CODFIRMA = A7Jun.CODFIRMA AND A7.ANO = A7Jun.ANO AND A7.CHAPA = A7Jun.CHAPA AND A7Jun.MES = 6) as SalarioJun,
                             (SELECT DISTINCT A7Jul.SALARIO FROM AFPAI07 A7Jul WHERE A7.CODEMP = A7Jul.CODEMP AND A7.CODFIRMA = A7Jul.CODFIRMA AND A7.ANO = A7Jul.ANO AND A7.CHAPA = A7Jul.CHAPA AND A7Jul.MES = 7) as SalarioJul,
                             (SELECT DISTINCT A7Ago.SALARIO FROM AFPAI07 A7Ago WHERE A7.CODEMP = A7Ago.CODEMP AND A7.CODFIRMA = A7Ago.CODFIRMA AND A7.ANO = A7Ago.ANO AND A7.CHAPA = A7Ago.CHAPA AND A7Ago.MES = 8) as SalarioAgo,
                             (SELECT DISTINCT A7Set.SALARIO FROM AFPAI07 A7Set WHERE A7.CODEMP = A7Set.CODEMP AND A7.CODFIRMA = A7Set.CODFIRMA AND A7.ANO = A7Set.ANO AND A7.CHAPA = A7Set.CHAPA AND A7Set.MES = 9) as SalarioSet,
                             (SELECT DISTINCT A7Out.SALARIO FROM AFPAI07 A7Out WHERE A7.CODEMP = A7Out.CODEMP AND A7.CODFIRMA = A7Out.CODFIRMA AND A7.ANO = A7Out.ANO AND A7.CHAPA = A7Out.CHAPA AND A7Out.MES = 10) as SalarioOut,
                             (SELECT DISTINCT A7Nov.SALARIO FROM AFPAI07 A7Nov WHERE A7.CODEMP = A7Nov.CODEMP AND A7.CODFIRMA = A7Nov.CODFIRMA AND A7.ANO = A7Nov.ANO AND A7.CHAPA = A7Nov.CHAPA AND A7Nov.MES = 11) as SalarioNov,
                             (SELECT DISTINCT A7Dez.SALARIO FROM AFPAI07 A7Dez WHERE A7.CODEMP = A7Dez.CODEMP AND A7.CODFIRMA = A7Dez.CODFIRMA AND A7.ANO = A7Dez.ANO AND A7.CHAPA = A7Dez.CHAPA AND A7Dez.MES = 12) as SalarioDez
                             FROM
                             	AFPAI07 A7
                             WHERE
                             	A7.CODEMP = @Empresa
                             AND A7.CODFIRMA = @Firma
                             AND A7.ANO = @Ano
                             AND A7.CHAPA = @Codigo
                             ORDER BY
                             	A7.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Codigo = codigo}).FirstOrDefault()
            Return SalarioContr
        Catch ex As Exception
            ' On failure the message shown is the same text as in VerificaParcelas, and the caller
            ' gets Nothing.
            MsgBox("Erro ao verificar Parcelas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reports the closing status of each month as text for one year, movement and calculation
    ''' type. ENCERRADO 'N' becomes 'ABERTO', 'S' becomes 'ENCERRADO', and any other value,
    ''' including NULL, becomes 'S/Inf.'. A month with no Movimento row gives NULL instead, because
    ''' the subquery returns no row and the CASE never runs. A caller can therefore see three
    ''' strings or Nothing in StatusJan to StatusDez.
    ''' </summary>
    Public Function VerificaEncerrado(ByVal Ano As Integer, ByVal Movimento As Integer, ByVal IdTipoCalculo As Integer)
        Try
            ' The status subqueries have no DISTINCT, so two Movimento rows for the same month,
            ' type and movement make the statement fail. The outer query has no MES filter and
            ' yields one row per month, but only IDTIPOCALCULO and the twelve statuses are
            ' selected. DISTINCT therefore folds them into one row, which FirstOrDefault returns.
            ' It returns Nothing when the year has no matching Movimento row.
            Dim Encerrado As FichaFinanceira = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
                                        M.IDTIPOCALCULO,
                                        (SELECT CASE MJan.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MJan WHERE M.CODEMP = MJan.CODEMP AND M.CODFIRMA = MJan.CODFIRMA AND M.ANO = MJan.ANO AND M.IDTIPOCALCULO = MJan.IDTIPOCALCULO AND M.MOVTO = MJan.MOVTO AND MJan.MES = 1) AS StatusJan,
                                        (SELECT CASE MFev.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MFev WHERE M.CODEMP = MFev.CODEMP AND M.CODFIRMA = MFev.CODFIRMA AND M.ANO = MFev.ANO AND M.IDTIPOCALCULO = MFev.IDTIPOCALCULO AND M.MOVTO = MFev.MOVTO AND MFev.MES = 2) AS StatusFev,
                                        (SELECT CASE MMar.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MMar WHERE M.CODEMP = MMar.CODEMP AND M.CODFIRMA = MMar.CODFIRMA AND M.ANO = MMar.ANO AND M.IDTIPOCALCULO = MMar.IDTIPOCALCULO AND M.MOVTO = MMar.MOVTO AND MMar.MES = 3) AS StatusMar,
                                        (SELECT CASE MAbr.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MAbr WHERE M.CODEMP = MAbr.CODEMP AND M.CODFIRMA = MAbr.CODFIRMA AND M.ANO = MAbr.ANO AND M.IDTIPOCALCULO = MAbr.IDTIPOCALCULO AND M.MOVTO = MAbr.MOVTO AND MAbr.MES = 4) AS StatusAbr,
                                        (SELECT CASE MMai.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MMai WHERE M.CODEMP = MMai.CODEMP AND M.CODFIRMA = MMai.CODFIRMA AND M.ANO = MMai.ANO AND M.IDTIPOCALCULO = MMai.IDTIPOCALCULO AND M.MOVTO = MMai.MOVTO AND MMai.MES = 5) AS StatusMai,
                                        (SELECT CASE MJun.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MJun WHERE M.CODEMP = MJun.CODEMP AND M.CODFIRMA = MJun.CODFIRMA AND M.ANO = MJun.ANO AND M.IDTIPOCALCULO = MJun.IDTIPOCALCULO AND M.MOVTO = MJun.MOVTO AND MJun.MES = 6) AS StatusJun,
                                        (SELECT CASE MJul.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MJul WHERE M.CODEMP = MJul.CODEMP AND M.CODFIRMA = MJul.CODFIRMA AND M.ANO = MJul.ANO AND M.IDTIPOCALCULO = MJul.IDTIPOCALCULO AND M.MOVTO = MJul.MOVTO AND MJul.MES = 7) AS StatusJul,
                                        (SELECT CASE MAgo.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MAgo WHERE M.CODEMP = MAgo.CODEMP AND M.CODFIRMA = MAgo.CODFIRMA AND M.ANO = MAgo.ANO AND M.IDTIPOCALCULO = MAgo.IDTIPOCALCULO AND M.MOVTO = MAgo.MOVTO AND MAgo.MES = 8) AS StatusAgo,
                                        (SELECT CASE MSet.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MSet WHERE M.CODEMP = MSet.CODEMP AND M.CODFIRMA = MSet.CODFIRMA AND M.ANO = MSet.ANO AND M.IDTIPOCALCULO = MSet.IDTIPOCALCULO AND M.MOVTO = MSet.MOVTO AND MSet.MES = 9) AS StatusSet,
                                        (SELECT CASE MOut.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MOut WHERE M.CODEMP = MOut.CODEMP AND M.CODFIRMA = MOut.CODFIRMA AND M.ANO = MOut.ANO AND M.IDTIPOCALCULO = MOut.IDTIPOCALCULO AND M.MOVTO = MOut.MOVTO AND MOut.MES = 10) AS StatusOut,
                                        (SELECT CASE MNov.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MNov WHERE M.CODEMP = MNov.CODEMP AND M.CODFIRMA = MNov.CODFIRMA AND M.ANO = MNov.ANO AND M.IDTIPOCALCULO = MNov.IDTIPOCALCULO AND M.MOVTO = MNov.MOVTO AND MNov.MES = 11) AS StatusNov,
                                        (SELECT CASE MDez.ENCERRADO WHEN 'N' THEN 'ABERTO' WHEN 'S' THEN 'ENCERRADO' ELSE 'S/Inf.' END FROM MOVIMENTO MDez WHERE M.CODEMP = MDez.CODEMP AND M.CODFIRMA = MDez.CODFIRMA AND M.ANO = MDez.ANO AND M.IDTIPOCALCULO = MDez.IDTIPOCALCULO AND M.MOVTO = MDez.MOVTO AND MDez.MES = 12) AS StatusDez
                                        FROM
                                        	MOVIMENTO M
                                        WHERE
                                        	M.CODEMP = @Empresa
                                        AND M.CODFIRMA = @Firma
                                        AND M.ANO = @Ano
                                        AND M.MOVTO = @Movimento
                                        AND M.IdTipoCalculo = @IdTipoCalculo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Movimento = Movimento, .IdTipoCalculo = IdTipoCalculo}).FirstOrDefault()
            Return Encerrado
        Catch ex As Exception
            ' Errors are silent and indistinguishable from a year with no movement.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts Movimento rows for one year, month, movement and calculation type. ENCERRADO is not
    ''' read, so the count shows how many such month rows exist, whatever their closing flag.
    ''' COUNT(*) always returns exactly one row, so SingleOrDefault yields that number, 0 when
    ''' nothing matches.
    ''' </summary>
    Public Function ContarEncerrado(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Movimento As Integer, ByVal IdTipoCalculo As Integer)
        Try
            ' All four filters are bound parameters, and Empresa and Firma come from [Shared].
            Dim CountEncerrado As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM MOVIMENTO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes  AND MOVTO = @Movimento  AND IdTipocalculo = @IdTipoCalculo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .IdTipoCalculo = IdTipoCalculo}).SingleOrDefault()
            Return CountEncerrado
        Catch ex As Exception
            ' The function has no declared type, so this returns Nothing as Object. Assigned to an
            ' Integer it becomes 0, and an error then looks like a month with no rows.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns one row of forty-eight monthly figures from VALORES for a CHAPA, year and movement.
    ''' For each MES it reads BasePrev, BaseFGTS, FGTS and Valor_Patro, exposed as BasePrevJan,
    ''' BaseFGTSJan, ValorFGTSJan, PatJan and so on to December. The outer query keeps only rows
    ''' with Rescisao = 'Não'. The subqueries do not check Rescisao, so once one such row exists,
    ''' every month is read whatever its flag. A month with two different values for one figure
    ''' makes the statement fail and returns Nothing.
    ''' </summary>
    Public Function VerificaBaseValoresMensal(ByVal codigo As String, ByVal Ano As Integer, ByVal Movimento As Integer)
        Try
            ' Only CHAPA and the computed columns are selected, so DISTINCT folds the monthly
            ' outer rows into one. FirstOrDefault returns it, or Nothing when the CHAPA has no
            ' 'Não' row for that year and movement.
            Dim BaseValores As FichaFinanceira = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
                            	                    V.CHAPA AS CODIGO,
                            (SELECT DISTINCT VJan.BasePrev FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as BasePrevJan,
                            (SELECT DISTINCT VJan.BaseFGTS FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as BaseFGTSJan,
                            (SELECT DISTINCT VJan.FGTS FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as ValorFGTSJan,
                            (SELECT DISTINCT VJan.Valor_Patro FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as PatJan,
                            
                            (SELECT DISTINCT VFev.BasePrev FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as BasePrevFev,
                            (SELECT DISTINCT VFev.BaseFGTS FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as BaseFGTSFev,
                            (SELECT DISTINCT VFev.FGTS FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as ValorFGTSFev,
                            (SELECT DISTINCT VFev.Valor_Patro FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as PatFev,
                            
                            (SELECT DISTINCT VMar.BasePrev FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as BasePrevMar,
                            (SELECT DISTINCT VMar.BaseFGTS FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as BaseFGTSMar,
                            (SELECT DISTINCT VMar.FGTS FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as ValorFGTSMar,
                            (SELECT DISTINCT VMar.Valor_Patro FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as PatMar,
                            
                            (SELECT DISTINCT VAbr.BasePrev FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as BasePrevAbr,
                            (SELECT DISTINCT VAbr.BaseFGTS FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as BaseFGTSAbr,
                            (SELECT DISTINCT VAbr.FGTS FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as ValorFGTSAbr,
                            (SELECT DISTINCT VAbr.Valor_Patro FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as PatAbr,
                            
                            (SELECT DISTINCT VMai.BasePrev FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as BasePrevMai,
                            (SELECT DISTINCT VMai.BaseFGTS FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as BaseFGTSMai,
                            (SELECT DISTINCT VMai.FGTS FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as ValorFGTSMai,
                            (SELECT DISTINCT VMai.Valor_Patro FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as PatMai,
                            
                            (SELECT DISTINCT VJun.BasePrev FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as BasePrevJun,
                            (SELECT DISTINCT VJun.BaseFGTS FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as BaseFGTSJun,
                            (SELECT DISTINCT VJun.FGTS FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as ValorFGTSJun,
                            (SELECT DISTINCT VJun.Valor_Patro FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as PatJun,
                            
                            (SELECT DISTINCT VJul.BasePrev FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as BasePrevJul,
                            (SELECT DISTINCT VJul.BaseFGTS FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as BaseFGTSJul,
                            (SELECT DISTINCT VJul.FGTS FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as ValorFGTSJul,
                            (SELECT DISTINCT VJul.Valor_Patro FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as PatJul,
                            
                            (SELECT DISTINCT VAgo.BasePrev FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as BasePrevAgo,
                            (SELECT DISTINCT VAgo.BaseFGTS FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as BaseFGTSAgo,
                            (SELECT DISTINCT VAgo.FGTS FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as ValorFGTSAgo,
                            (SELECT DISTINCT VAgo.Valor_Patro FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as PatAgo,
                            
                            (SELECT DISTINCT VSet.BasePrev FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as BasePrevSet,
                            (SELECT DISTINCT VSet.BaseFGTS FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as BaseFGTSSet,
                            (SELECT DISTINCT VSet.FGTS FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as ValorFGTSSet,
                            (SELECT DISTINCT VSet.Valor_Patro FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as PatSet,
                            
                            (SELECT DISTINCT VOut.BasePrev FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as BasePrevOut,
                            (SELECT DISTINCT VOut.BaseFGTS FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as BaseFGTSOut,
                            (SELECT DISTINCT VOut.FGTS FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as ValorFGTSOut,
                            (SELECT DISTINCT VOut.Valor_Patro FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as PatOut,
                            
                            (SELECT DISTINCT VNov.BasePrev FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as BasePrevNov,
                            (SELECT DISTINCT VNov.BaseFGTS FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as BaseFGTSNov,
                            (SELECT DISTINCT VNov.FGTS FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as ValorFGTSNov,
                            (SELECT DISTINCT VNov.Valor_Patro FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as PatNov,
                            
                            (SELECT DISTINCT VDez.BasePrev FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as BasePrevDez,
                            (SELECT DISTINCT VDez.BaseFGTS FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as BaseFGTSDez,
                            (SELECT DISTINCT VDez.FGTS FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as ValorFGTSDez,
                            (SELECT DISTINCT VDez.Valor_Patro FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as PatDez
                            FROM
                            	VALORES V
                            WHERE
                            	V.CODEMP = @Empresa
                            AND V.CODFIRMA = @Firma
                            AND V.ANO = @Ano
                            AND V.CHAPA = @Codigo
                            AND V.MOVTO = @Movimento
                            AND V.Rescisao = 'Não'", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Codigo = codigo, .Movimento = Movimento}).FirstOrDefault
            Return BaseValores
        Catch ex As Exception
            ' A failure gives Nothing with no message, the same result as no data.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same forty-eight monthly columns as VerificaBaseValoresMensal, but the outer query and every
    ''' subquery read VALORES_13. There is no Rescisao filter, so any VALORES_13 row for the CHAPA,
    ''' year and movement is enough to produce the row.
    ''' </summary>
    Public Function VerificaBaseValores13(ByVal codigo As String, ByVal Ano As Integer, ByVal Movimento As Integer)
        Try
            ' Each subquery correlates on company, firm, year, CHAPA and movement and selects one
            ' MES. Two rows of VALORES_13 with different values for the same month make the
            ' statement fail, and the method returns Nothing.
            Dim BaseValores As FichaFinanceira = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
                            	                    V.CHAPA AS CODIGO,
                            (SELECT DISTINCT VJan.BasePrev FROM VALORES_13 VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as BasePrevJan,
                            (SELECT DISTINCT VJan.BaseFGTS FROM VALORES_13 VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as BaseFGTSJan,
                            (SELECT DISTINCT VJan.FGTS FROM VALORES_13 VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as ValorFGTSJan,
                            (SELECT DISTINCT VJan.Valor_Patro FROM VALORES_13 VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as PatJan,
                            
                            (SELECT DISTINCT VFev.BasePrev FROM VALORES_13 VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as BasePrevFev,
                            (SELECT DISTINCT VFev.BaseFGTS FROM VALORES_13 VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as BaseFGTSFev,
                            (SELECT DISTINCT VFev.FGTS FROM VALORES_13 VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as ValorFGTSFev,
                            (SELECT DISTINCT VFev.Valor_Patro FROM VALORES_13 VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as PatFev,
                            
                            (SELECT DISTINCT VMar.BasePrev FROM VALORES_13 VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as BasePrevMar,
                            (SELECT DISTINCT VMar.BaseFGTS FROM VALORES_13 VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as BaseFGTSMar,
                            (SELECT DISTINCT VMar.FGTS FROM VALORES_13 VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as ValorFGTSMar,
                            (SELECT DISTINCT VMar.Valor_Patro FROM VALORES_13 VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as PatMar,
                            
                            (SELECT DISTINCT VAbr.BasePrev FROM VALORES_13 VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as BasePrevAbr,
                            (SELECT DISTINCT VAbr.BaseFGTS FROM VALORES_13 VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as BaseFGTSAbr,
                            (SELECT DISTINCT VAbr.FGTS FROM VALORES_13 VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as ValorFGTSAbr,
                            (SELECT DISTINCT VAbr.Valor_Patro FROM VALORES_13 VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as PatAbr,
                            
                            (SELECT DISTINCT VMai.BasePrev FROM VALORES_13 VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as BasePrevMai,
                            (SELECT DISTINCT VMai.BaseFGTS FROM VALORES_13 VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as BaseFGTSMai,
                            (SELECT DISTINCT VMai.FGTS FROM VALORES_13 VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as ValorFGTSMai,
                            (SELECT DISTINCT VMai.Valor_Patro FROM VALORES_13 VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as PatMai,
                            
                            (SELECT DISTINCT VJun.BasePrev FROM VALORES_13 VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as BasePrevJun,
                            (SELECT DISTINCT VJun.BaseFGTS FROM VALORES_13 VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as BaseFGTSJun,
                            (SELECT DISTINCT VJun.FGTS FROM VALORES_13 VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as ValorFGTSJun,
                            (SELECT DISTINCT VJun.Valor_Patro FROM VALORES_13 VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as PatJun,
                            
                            (SELECT DISTINCT VJul.BasePrev FROM VALORES_13 VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as BasePrevJul,
                            (SELECT DISTINCT VJul.BaseFGTS FROM VALORES_13 VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as BaseFGTSJul,
                            (SELECT DISTINCT VJul.FGTS FROM VALORES_13 VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as ValorFGTSJul,
                            (SELECT DISTINCT VJul.Valor_Patro FROM VALORES_13 VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as PatJul,
                            
                            (SELECT DISTINCT VAgo.BasePrev FROM VALORES_13 VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as BasePrevAgo,
                            (SELECT DISTINCT VAgo.BaseFGTS FROM VALORES_13 VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as BaseFGTSAgo,
                            (SELECT DISTINCT VAgo.FGTS FROM VALORES_13 VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as ValorFGTSAgo,
                            (SELECT DISTINCT VAgo.Valor_Patro FROM VALORES_13 VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as PatAgo,
                            
                            (SELECT DISTINCT VSet.BasePrev FROM VALORES_13 VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as BasePrevSet,
                            (SELECT DISTINCT VSet.BaseFGTS FROM VALORES_13 VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as BaseFGTSSet,
                            (SELECT DISTINCT VSet.FGTS FROM VALORES_13 VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as ValorFGTSSet,
                            (SELECT DISTINCT VSet.Valor_Patro FROM VALORES_13 VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as PatSet,
                            
                            (SELECT DISTINCT VOut.BasePrev FROM VALORES_13 VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as BasePrevOut,
                            (SELECT DISTINCT VOut.BaseFGTS FROM VALORES_13 VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as BaseFGTSOut,
                            (SELECT DISTINCT VOut.FGTS FROM VALORES_13 VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as ValorFGTSOut,
                            (SELECT DISTINCT VOut.Valor_Patro FROM VALORES_13 VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as PatOut,
                            
                            (SELECT DISTINCT VNov.BasePrev FROM VALORES_13 VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as BasePrevNov,
                            (SELECT DISTINCT VNov.BaseFGTS FROM VALORES_13 VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as BaseFGTSNov,
                            (SELECT DISTINCT VNov.FGTS FROM VALORES_13 VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as ValorFGTSNov,
                            (SELECT DISTINCT VNov.Valor_Patro FROM VALORES_13 VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as PatNov,
                            
                            (SELECT DISTINCT VDez.BasePrev FROM VALORES_13 VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as BasePrevDez,
                            (SELECT DISTINCT VDez.BaseFGTS FROM VALORES_13 VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as BaseFGTSDez,
                            (SELECT DISTINCT VDez.FGTS FROM VALORES_13 VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as ValorFGTSDez,
                            (SELECT DISTINCT VDez.Valor_Patro FROM VALORES_13 VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as PatDez
                            FROM
                            	VALORES_13 V
                            WHERE
                            	V.CODEMP = @Empresa
                            AND V.CODFIRMA = @Firma
                            AND V.ANO = @Ano
                            AND V.MOVTO = @Movimento
                            AND V.CHAPA = @Codigo", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Codigo = codigo, .Movimento = Movimento}).FirstOrDefault
            Return BaseValores
        Catch ex As Exception
            ' Nothing means either no VALORES_13 row or a failure; no message is shown.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query over VALORES as VerificaBaseValoresMensal, except that the outer filter is
    ''' Rescisao = 'Sim'. The subqueries ignore Rescisao in both methods. When both methods find
    ''' their outer row, they therefore return the same monthly figures; only whether a row is
    ''' returned depends on the flag.
    ''' </summary>
    Public Function VerificaBaseValoresRescisao(ByVal codigo As String, ByVal Ano As Integer, ByVal Movimento As Integer)
        Try
            ' As in the other base-value queries, DISTINCT folds the monthly outer rows into one
            ' and FirstOrDefault returns it. It returns Nothing when the CHAPA has no 'Sim' row
            ' for that year and movement.
            Dim BaseValores As FichaFinanceira = banco.Query(Of FichaFinanceira)("SELECT DISTINCT
                            	                    V.CHAPA AS CODIGO,
                            (SELECT DISTINCT VJan.BasePrev FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as BasePrevJan,
                            (SELECT DISTINCT VJan.BaseFGTS FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as BaseFGTSJan,
                            (SELECT DISTINCT VJan.FGTS FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as ValorFGTSJan,
                            (SELECT DISTINCT VJan.Valor_Patro FROM VALORES VJan WHERE V.CODEMP = VJan.CODEMP AND V.CODFIRMA = VJan.CODFIRMA AND V.ANO = VJan.ANO AND V.CHAPA = VJan.CHAPA AND V.MOVTO = VJan.MOVTO AND VJan.MES = 1) as PatJan,
                            
                            (SELECT DISTINCT VFev.BasePrev FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as BasePrevFev,
                            (SELECT DISTINCT VFev.BaseFGTS FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as BaseFGTSFev,
                            (SELECT DISTINCT VFev.FGTS FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as ValorFGTSFev,
                            (SELECT DISTINCT VFev.Valor_Patro FROM VALORES VFev WHERE V.CODEMP = VFev.CODEMP AND V.CODFIRMA = VFev.CODFIRMA AND V.ANO = VFev.ANO AND V.CHAPA = VFev.CHAPA AND V.MOVTO = VFev.MOVTO AND VFev.MES = 2) as PatFev,
                            
                            (SELECT DISTINCT VMar.BasePrev FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as BasePrevMar,
                            (SELECT DISTINCT VMar.BaseFGTS FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as BaseFGTSMar,
                            (SELECT DISTINCT VMar.FGTS FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as ValorFGTSMar,
                            (SELECT DISTINCT VMar.Valor_Patro FROM VALORES VMar WHERE V.CODEMP = VMar.CODEMP AND V.CODFIRMA = VMar.CODFIRMA AND V.ANO = VMar.ANO AND V.CHAPA = VMar.CHAPA AND V.MOVTO = VMar.MOVTO AND VMar.MES = 3) as PatMar,
                            
                            (SELECT DISTINCT VAbr.BasePrev FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as BasePrevAbr,
                            (SELECT DISTINCT VAbr.BaseFGTS FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as BaseFGTSAbr,
                            (SELECT DISTINCT VAbr.FGTS FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as ValorFGTSAbr,
                            (SELECT DISTINCT VAbr.Valor_Patro FROM VALORES VAbr WHERE V.CODEMP = VAbr.CODEMP AND V.CODFIRMA = VAbr.CODFIRMA AND V.ANO = VAbr.ANO AND V.CHAPA = VAbr.CHAPA AND V.MOVTO = VAbr.MOVTO AND VAbr.MES = 4) as PatAbr,
                            
                            (SELECT DISTINCT VMai.BasePrev FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as BasePrevMai,
                            (SELECT DISTINCT VMai.BaseFGTS FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as BaseFGTSMai,
                            (SELECT DISTINCT VMai.FGTS FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as ValorFGTSMai,
                            (SELECT DISTINCT VMai.Valor_Patro FROM VALORES VMai WHERE V.CODEMP = VMai.CODEMP AND V.CODFIRMA = VMai.CODFIRMA AND V.ANO = VMai.ANO AND V.CHAPA = VMai.CHAPA AND V.MOVTO = VMai.MOVTO AND VMai.MES = 5) as PatMai,
                            
                            (SELECT DISTINCT VJun.BasePrev FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as BasePrevJun,
                            (SELECT DISTINCT VJun.BaseFGTS FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as BaseFGTSJun,
                            (SELECT DISTINCT VJun.FGTS FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as ValorFGTSJun,
                            (SELECT DISTINCT VJun.Valor_Patro FROM VALORES VJun WHERE V.CODEMP = VJun.CODEMP AND V.CODFIRMA = VJun.CODFIRMA AND V.ANO = VJun.ANO AND V.CHAPA = VJun.CHAPA AND V.MOVTO = VJun.MOVTO AND VJun.MES = 6) as PatJun,
                            
                            (SELECT DISTINCT VJul.BasePrev FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as BasePrevJul,
                            (SELECT DISTINCT VJul.BaseFGTS FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as BaseFGTSJul,
                            (SELECT DISTINCT VJul.FGTS FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as ValorFGTSJul,
                            (SELECT DISTINCT VJul.Valor_Patro FROM VALORES VJul WHERE V.CODEMP = VJul.CODEMP AND V.CODFIRMA = VJul.CODFIRMA AND V.ANO = VJul.ANO AND V.CHAPA = VJul.CHAPA AND V.MOVTO = VJul.MOVTO AND VJul.MES = 7) as PatJul,
                            
                            (SELECT DISTINCT VAgo.BasePrev FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as BasePrevAgo,
                            (SELECT DISTINCT VAgo.BaseFGTS FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as BaseFGTSAgo,
                            (SELECT DISTINCT VAgo.FGTS FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as ValorFGTSAgo,
                            (SELECT DISTINCT VAgo.Valor_Patro FROM VALORES VAgo WHERE V.CODEMP = VAgo.CODEMP AND V.CODFIRMA = VAgo.CODFIRMA AND V.ANO = VAgo.ANO AND V.CHAPA = VAgo.CHAPA AND V.MOVTO = VAgo.MOVTO AND VAgo.MES = 8) as PatAgo,
                            
                            (SELECT DISTINCT VSet.BasePrev FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as BasePrevSet,
                            (SELECT DISTINCT VSet.BaseFGTS FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as BaseFGTSSet,
                            (SELECT DISTINCT VSet.FGTS FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as ValorFGTSSet,
                            (SELECT DISTINCT VSet.Valor_Patro FROM VALORES VSet WHERE V.CODEMP = VSet.CODEMP AND V.CODFIRMA = VSet.CODFIRMA AND V.ANO = VSet.ANO AND V.CHAPA = VSet.CHAPA AND V.MOVTO = VSet.MOVTO AND VSet.MES = 9) as PatSet,
                            
                            (SELECT DISTINCT VOut.BasePrev FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as BasePrevOut,
                            (SELECT DISTINCT VOut.BaseFGTS FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as BaseFGTSOut,
                            (SELECT DISTINCT VOut.FGTS FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as ValorFGTSOut,
                            (SELECT DISTINCT VOut.Valor_Patro FROM VALORES VOut WHERE V.CODEMP = VOut.CODEMP AND V.CODFIRMA = VOut.CODFIRMA AND V.ANO = VOut.ANO AND V.CHAPA = VOut.CHAPA AND V.MOVTO = VOut.MOVTO AND VOut.MES = 10) as PatOut,
                            
                            (SELECT DISTINCT VNov.BasePrev FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as BasePrevNov,
                            (SELECT DISTINCT VNov.BaseFGTS FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as BaseFGTSNov,
                            (SELECT DISTINCT VNov.FGTS FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as ValorFGTSNov,
                            (SELECT DISTINCT VNov.Valor_Patro FROM VALORES VNov WHERE V.CODEMP = VNov.CODEMP AND V.CODFIRMA = VNov.CODFIRMA AND V.ANO = VNov.ANO AND V.CHAPA = VNov.CHAPA AND V.MOVTO = VNov.MOVTO AND VNov.MES = 11) as PatNov,
                            
                            (SELECT DISTINCT VDez.BasePrev FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as BasePrevDez,
                            (SELECT DISTINCT VDez.BaseFGTS FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as BaseFGTSDez,
                            (SELECT DISTINCT VDez.FGTS FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as ValorFGTSDez,
                            (SELECT DISTINCT VDez.Valor_Patro FROM VALORES VDez WHERE V.CODEMP = VDez.CODEMP AND V.CODFIRMA = VDez.CODFIRMA AND V.ANO = VDez.ANO AND V.CHAPA = VDez.CHAPA AND V.MOVTO = VDez.MOVTO AND VDez.MES = 12) as PatDez
                            FROM
                            	VALORES V
                            WHERE
                            	V.CODEMP = @Empresa
                            AND V.CODFIRMA = @Firma
                            AND V.ANO = @Ano
                            AND V.CHAPA = @Codigo
                            AND V.MOVTO = @Movimento
                            AND V.Rescisao = 'Sim'", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Codigo = codigo, .Movimento = Movimento}).FirstOrDefault
            Return BaseValores
        Catch ex As Exception
            ' A silent failure returns Nothing, just like the absence of a 'Sim' row.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists item code and value for one CHAPA, year and month from AFPAI12, as CODVENDES → Item
    ''' and VALVENDES → Valor, sorted by item code. The movement is not an argument: it comes from
    ''' [Shared].Movimento, which must hold the wanted movement before the call. There is no
    ''' Movimento-table join, so the calculation type is not checked.
    ''' </summary>
    Public Function VerificaItem(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            ' codigo is an Integer here, while the pivot lookups take it as a String. An empty
            ' list means the month has no items for that CHAPA and shared movement.
            Dim Itens As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT A12.CODVENDES AS Item, A12.VALVENDES AS Valor FROM AFPAI12 A12 WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = [Shared].Movimento}).ToList()
            Return Itens
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 counterpart of VerificaItem. It also reads the movement from [Shared].Movimento,
    ''' returns Item and Valor sorted by item code, gives an empty list when nothing matches, and
    ''' gives Nothing on a silent failure.
    ''' </summary>
    Public Function VerificaItem13(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim Itens13 As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT A16.CODVENDES AS Item, A16.VALVENDES AS Valor FROM AFPAI16 A16 WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento ORDER BY A16.CODVENDES", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = [Shared].Movimento}).ToList()
            Return Itens13
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI20 counterpart of VerificaItem, with the same reliance on [Shared].Movimento, the same
    ''' Item and Valor columns, the same sorting by item code and the same silent Nothing on
    ''' failure.
    ''' </summary>
    Public Function VerificaItemRescisao(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim ItensRescisao As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT A20.CODVENDES AS Item, A20.VALVENDES AS Valor FROM AFPAI20 A20 WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.CHAPA = @Codigo AND A20.MOVTO = @Movimento ORDER BY A20.CODVENDES", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = [Shared].Movimento}).ToList()
            Return ItensRescisao
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the AFPAI03 rows of one year and month whose CODTAB equals the text '21'. The result
    ''' is typed Integer, and COUNT(*) always gives exactly one row, so SingleOrDefault returns that
    ''' count. A failure returns 0, the same as no match, so callers cannot tell them apart.
    ''' </summary>
    Public Function VerificaCodTabela21(ByVal Ano As Integer, ByVal Mes As Integer) As Integer
        Try
            ' Year and month are bound parameters; Empresa and Firma come from [Shared].
            Dim Verifica21 As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = '21'", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes}).SingleOrDefault()
            Return Verifica21
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the first AFPAI03 row, with its CODTAB and INCIRRF columns, for one item code in a
    ''' given year and month. The row is a Dapper dynamic object read late-bound, for example
    ''' result.CODTAB. There is no ORDER BY, so if several rows match, which one comes first is not
    ''' guaranteed. It returns Nothing when the item has no row that month or the query fails.
    ''' </summary>
    Public Function VerificaCODTAB(ByVal item As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim codTab = banco.Query("SELECT A3.CODTAB, A3.INCIRRF FROM AFPAI03 A3 WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes AND A3.CODVENDES = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Item = item}).FirstOrDefault()
            Return codTab
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the AFPAI07 row of the latest month in the year for a CHAPA. CODEMP, CODFIRMA, CHAPA
    ''' and ANO are pinned by the WHERE, so of the ORDER BY keys only MES DESC changes the order,
    ''' and FirstOrDefault picks the highest MES. Example: rows for months 3, 4 and 5 give the data
    ''' of month 5. The dynamic row exposes DataAdmissao, DataDemissao, Jornada and FaixaSalarial
    ''' under those aliases, and the other columns under their own names.
    ''' </summary>
    Public Function VerificaAFPAI07(ByVal Ano As Integer, ByVal Mes As Integer, ByVal codigo As Integer)
        Try
            ' The year is bound from the argument, not from [Shared], so a caller can look up any
            ' year for the current company and firm.
            Dim AFPAI07 = banco.Query("SELECT DTAADMISSAO AS DataAdmissao, DtDemissao AS DataDemissao, JORESP AS Jornada, FXSAL AS FaixaSalarial, CGFUNCAO, FUNCDESCR, SECAO, FuncaoComissao, DescricaoFComissao FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND CHAPA = @Codigo ORDER BY CODEMP DESC, CODFIRMA DESC, CHAPA DESC, ANO DESC, MES DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Codigo = codigo}).FirstOrDefault()
            Return AFPAI07
        Catch ex As Exception
            ' A failure shows a critical message and returns Nothing. A year without rows also
            ' returns Nothing, but silently.
            MsgBox("Erro ao verificar registro do Funcionário!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists AFPAI09 records for every CHAPA with an AFPAI07 row between AnIni and AnFim inclusive.
    ''' DISTINCT leaves one row per CHAPA and year. Sql and SqlAf are appended after the year range,
    ''' so each must be empty or start with AND, and they may use the aliases A7 and A9. Example:
    ''' AnIni 5 and AnFim 7 produce "A7.ANO &gt;= 5 AND A7.ANO &lt;= 7" followed by the two
    ''' fragments.
    ''' </summary>
    Public Function VerificaAfastado(ByVal Sql As String, ByVal AnIni As Integer, ByVal AnFim As Integer, Optional ByVal SqlAf As String = "")
        Try
            ' There is no ORDER BY, so the row order is not guaranteed. Callers needing CHAPA
            ' order must sort the list themselves.
            Dim Funcionario As List(Of FichaFinanceira) = banco.Query(Of FichaFinanceira)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.PIS, A9.CPF, A9.RG, A9.NROPROF, A9.SERIEPROF, A9.DTNASC AS DataNascimento, A7.ANO FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO >= " & AnIni & " AND A7.ANO <= " & AnFim & " " & Sql & " " & SqlAf & "", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).ToList()
            Return Funcionario
        Catch ex As Exception
            MsgBox("Erro ao verificar registro do Funcionário Afastado!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI99 rows for a CHAPA and CODMOT whose INICIO to retorno span covers the month
    ''' held in [Shared].Ano and [Shared].Mes; that month does not come from an argument. Dates are
    ''' reduced to year*100+month, so days are ignored. Example: Ano 7, Mes 4, INICIO in month 3 and
    ''' retorno in month 5 give 703 &lt;= 704 and 705 &gt;= 704, so the row is counted. A NULL
    ''' retorno makes the comparison unknown, so that row is not counted.
    ''' </summary>
    Public Function CountAfast(ByVal codigo As Integer, ByVal MotivoAfast As Integer) As Integer
        Try
            ' COUNT(*) always returns exactly one row, so SingleOrDefault yields the count.
            Dim CountAfastado As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI99 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @codigo AND CODMOT = @MotivoAfast AND (( YEAR (INICIO) * 100 + MONTH (INICIO) <= @Ano * 100 + @Mes ) AND ( YEAR (retorno) * 100 + MONTH (retorno) >= @Ano * 100 + @Mes ))", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .codigo = codigo, .MotivoAfast = MotivoAfast}).SingleOrDefault()
            Return CountAfastado
        Catch ex As Exception
            MsgBox("Erro ao verificar registro do Funcionário Afastado!", MsgBoxStyle.Critical)
            ' A failure shows a message and returns 0, the same value as "no covering absence", so
            ' the caller cannot tell the two apart by the result.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns DESRES from AFPAI03 for an item code in a year, taken from the highest MES that has
    ''' the item, so the latest description of the year wins. TOP 1 guarantees at most one row, so
    ''' SingleOrDefault never meets a second row. With no row it returns Nothing rather than an
    ''' empty string.
    ''' </summary>
    Public Function GetItem(ByVal item As Integer, ByVal ano As Integer) As String
        Try
            Dim Nome As String = banco.Query(Of String)("SELECT TOP 1 A3.DESRES FROM AFPAI03 A3 WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.CODVENDES = @Item ORDER BY A3.MES DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = ano, .Item = item}).SingleOrDefault()
            Return Nome
        Catch ex As Exception
            ' On failure the user sees a message titled "GetItem" and the caller gets an empty
            ' string. An empty string therefore signals an error, while Nothing signals that the
            ' item has no AFPAI03 row in that year.
            MsgBox("Erro ao carregar nome do Item!", MsgBoxStyle.Critical, "GetItem")
            Return ""
        End Try
    End Function

End Class

Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary>
''' Read-only query layer for a payroll report. Each method runs one SQL statement through banco,
''' the connection it inherits from Connection, and Dapper maps the rows. Every method except
''' VerificaPeriodo filters by company, firm and movement taken from the [Shared] class, written in
''' brackets because Shared is a Visual Basic keyword, so those values must be set before any call.
''' Most queries come in parallel families: unsuffixed methods read AFPAI12, _13 and _DEC methods
''' read AFPAI16, and _REC methods read AFPAI20. Error handling differs from method to method: some
''' rethrow, and most return Nothing.
''' </summary>
Public Class RelatorioFolhaPagamentoBusiness
    Inherits Connection

    ''' <summary>
    ''' Lists the calculation types recorded in Movimento for the given year, month and tipoCalculo.
    ''' Each row carries the type id, its description from TipoCalculo and the Movimento row id. The
    ''' parameters and the return value have no As clause, so they are Object. The result is a
    ''' List(Of Object) of Dapper dynamic rows, and callers read the columns by name. An empty list
    ''' means no Movimento row of that type exists for the period under the current company, firm
    ''' and movement.
    ''' </summary>
    Public Function VerificaTipoCalculoAlimentado(ByVal tipoCalculo, ByVal Ano, ByVal Mes)
        ' The Try only rethrows, so callers see the same exceptions as if it were absent.
        Try

            Dim list As List(Of Object)
            ' The member names of the anonymous object (Empresa, Firma, Ano, Mes, Movimento,
            ' tipoCalculo) become the Dapper parameter names. Each must therefore match an @name
            ' in the SQL text, and renaming a parameter or a [Shared] member changes the name
            ' Dapper binds. The inner join to TipoCalculo drops any Movimento row whose
            ' idtipocalculo has no TipoCalculo entry.
            list = banco.Query("SELECT M.IdTipoCalculo, T.Descricao, M.Id FROM Movimento M INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo WHERE " &
                                          "CodEmp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND M.Movto = @Movimento AND M.IdTipoCalculo = @tipoCalculo " &
                                          "ORDER BY M.IdTipoCalculo",
                                          New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento, tipoCalculo}).ToList()

            ' The list is returned as Object because the function declares no type. Callers that
            ' need List semantics must cast or use late binding.
            Return list
        Catch ex As Exception
            ' Throw without an argument rethrows the original exception with its stack trace.
            ' Unlike VerificaTipoCalculo, this method lets database failures reach the caller.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as VerificaTipoCalculoAlimentado without the type filter, so it returns
    ''' every calculation type recorded for the period, ordered by type id. A type that appears in
    ''' several Movimento rows appears once per row, because there is no DISTINCT. The rows are
    ''' dynamic, with IdTipoCalculo, Descricao and Id readable by name.
    ''' </summary>
    Public Function VerificaTipoCalculo(ByVal Ano, ByVal Mes)
        Try

            Dim list As List(Of Object)
            ' Only Ano and Mes come from the caller. Company, firm and movement are read from
            ' [Shared] at call time, so a change there between two calls changes the result.
            list = banco.Query("SELECT M.IdTipoCalculo, T.Descricao, M.Id FROM Movimento M INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo WHERE " &
                                          "CodEmp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND M.Movto = @Movimento ORDER BY M.IdTipoCalculo",
                                          New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento}).ToList()

            Return list
        Catch ex As Exception
            ' Any failure is swallowed and Nothing is returned. Callers must tell Nothing (the
            ' query failed) apart from an empty list (no rows for the period).
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every ANO/MES pair in AFPAI01, earliest year first and ascending months within a
    ''' year. It is the only method here with no company, firm or movement filter, so the same list
    ''' comes back whatever [Shared] holds.
    ''' </summary>
    Public Function VerificaPeriodo()
        Try
            Dim list As List(Of Object)
            ' Query is called with no type argument and no parameter object. It yields dynamic
            ' rows whose ANO and MES members are read by name. Duplicate year/month pairs in the
            ' table are returned as they are, because there is no DISTINCT.
            list = banco.Query("SELECT ANO, MES FROM AFPAI01 ORDER BY Ano, Mes").ToList()
            Return list
        Catch ex As Exception
            ' A failure returns Nothing, so an empty list and a failed read look different to the
            ' caller.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads one row per employee and period from AFPAI12 for the monthly report. Each row is
    ''' joined to the employment record for that period in AFPAI07 and to the employee record in
    ''' AFPAI09. sqlano and Sql are pasted into the statement text as they are, not bound as
    ''' parameters. sqlano must be a complete condition over the aliases A12, A7 or A9, and it sits
    ''' between the firm and movement conditions. Sql is appended after the movement condition and
    ''' may be empty or begin with AND or ORDER BY. Failures are rethrown.
    ''' </summary>
    Public Function VerificaTodosFuncionario(ByVal sqlano As String, ByVal Sql As String)
        Try

            Dim list As List(Of RelatorioFolhaPagamento)
            ' DISTINCT folds the several AFPAI12 rows an employee can have in one period, one per
            ' CODVENDES, into one row, because no item column is selected.
            ' VerificaTodosFuncionario_Item selects CODVENDES and so keeps one row per item. The
            ' AFPAI09 join ignores ANO and MES, so the same employee record is attached to every
            ' period. The CASE labels TIPMOVTO codes 1 to 30. It has no ELSE, so any other code,
            ' or NULL, gives a NULL TipoMovimento.
            list = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                           "A12.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A7.TIPMOVTO, " &
                                                           "CASE A7.TIPMOVTO " &
                                                           "WHEN 1 THEN 'Emprego' " &
                                                           "WHEN 2 THEN 'Reemprego' " &
                                                           "WHEN 3 THEN 'Dispensado' " &
                                                           "WHEN 4 THEN 'Desligado' " &
                                                           "WHEN 5 THEN 'Demitido' " &
                                                           "WHEN 6 THEN 'Pensão por Morte' " &
                                                           "WHEN 7 THEN 'Aposentado' " &
                                                           "WHEN 8 THEN 'Transferido' " &
                                                           "WHEN 9 THEN 'Aposentadoria Especial' " &
                                                           "WHEN 10 THEN 'Pensão' " &
                                                           "WHEN 11 THEN 'Auxílio Doença' " &
                                                           "WHEN 12 THEN 'Serviço Militar' " &
                                                           "WHEN 13 THEN 'Licença Maternidade' " &
                                                           "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                                           "WHEN 15 THEN 'Afastamento Temporário' " &
                                                           "WHEN 16 THEN 'Acidente de Trabalho' " &
                                                           "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                                           "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                                           "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                                           "WHEN 20 THEN 'Estagiário' " &
                                                           "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                                           "WHEN 22 THEN 'Reintegração' " &
                                                           "WHEN 23 THEN 'Falecido sem pensionista' " &
                                                           "WHEN 24 THEN 'Ex-pensionista' " &
                                                           "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                                           "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                                           "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                                           "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                                           "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                                           "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                                           "END AS TipoMovimento, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A7.JOresp AS Jornada, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A12.ANO, " &
                                                           "A12.MES " &
                                                           "FROM AFPAI12 A12 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A12.CODEMP AND " &
                                                           "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                           "A7.ANO = A12.ANO AND " &
                                                           "A7.MES = A12.MES AND " &
                                                           "A7.CHAPA = A12.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A12.CODEMP = @Empresa AND " &
                                                           "A12.CODFIRMA = @Firma AND " &
                                                           sqlano & " AND A12.MOVTO = @Movimento " &
                                                           Sql,
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' The declared return type is missing, so callers receive Object that holds a List(Of
            ' RelatorioFolhaPagamento).
            Return list
        Catch ex As Exception
            ' The exception is rethrown here, while most sibling list queries return Nothing on
            ' failure. Callers of this method need a Try around it.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Education form of VerificaTodosFuncionario. It restricts A7.SECAO to the fixed codes 2054
    ''' and 2067 and adds A9.CBO, A7.HSEMRAIS (as Horas) and A9.PIS. It leaves out the TipoMovimento
    ''' label, so that property is not filled, although the raw TIPMOVTO still is. The sqlano and
    ''' Sql rules are the same as in VerificaTodosFuncionario, but failures return Nothing instead
    ''' of rethrowing.
    ''' </summary>
    Public Function VerificaTodosFuncionarioEducacao(ByVal sqlano As String, ByVal Sql As String)
        Try

            Dim list As List(Of RelatorioFolhaPagamento)
            ' sqlano goes between ANDed conditions without parentheses. An OR inside it would
            ' regroup the whole WHERE, including the section and company conditions, so wrap such
            ' a condition in parentheses before passing it. The trailing space after @Movimento
            ' means Sql does not need a leading space.
            list = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                           "A12.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A7.TIPMOVTO, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A9.CBO, " &
                                                           "A7.HSEMRAIS AS Horas, " &
                                                           "A7.JORESP AS Jornada, " &
                                                           "A9.PIS, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A12.ANO, " &
                                                           "A12.MES " &
                                                           "FROM AFPAI12 A12 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A12.CODEMP AND " &
                                                           "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                           "A7.ANO = A12.ANO AND " &
                                                           "A7.MES = A12.MES AND " &
                                                           "A7.CHAPA = A12.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A12.CODEMP = @Empresa AND " &
                                                           "A12.CODFIRMA = @Firma AND " &
                                                           "A7.SECAO IN (2054, 2067) AND " &
                                                           sqlano & " AND A12.MOVTO = @Movimento " &
                                                           Sql,
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' The untyped return hands back Object. The value is a list, possibly empty, when the
            ' query succeeds.
            Return list
        Catch ex As Exception
            ' Returns Nothing on failure. A caller that loops over the result must check for
            ' Nothing first.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC education form. It has the same columns and the same fixed section codes 2054 and 2067
    ''' as VerificaTodosFuncionarioEducacao, but the rows come from AFPAI20. Any reference to the
    ''' item table in sqlano or Sql must therefore use the alias A20, since A12 does not exist in
    ''' this statement. The return type is declared as List(Of RelatorioFolhaPagamento), unlike the
    ''' untyped monthly versions.
    ''' </summary>
    Public Function VerificaTodosFuncionario_RECEducacao(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' DISTINCT leaves one row per employee and period because no item column is selected.
            ' ANO and MES come from A20, and the AFPAI07 join matches on that same period, so the
            ' employment data always belongs to the period of the item rows.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A20.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.CPF, " &
                                                            "A9.DTNASC AS DataNascimento, " &
                                                            "A7.FXSAL AS FaixaSalarial, " &
                                                            "A7.TIPMOVTO, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "A7.VINCRAIS, " &
                                                            "A7.DTAADMISSAO AS DataAdmissao, " &
                                                            "A9.CBO, " &
                                                            "A7.HSEMRAIS AS Horas, " &
                                                            "A7.JOresp AS Jornada, " &
                                                            "A9.PIS, " &
                                                            "A7.FxSal_fc_Calc, " &
                                                            "A7.MostrarSegunda, " &
                                                            "A7.FXSALFuncaoComissao, " &
                                                            "A7.DescricaoFComissao, " &
                                                            "A7.FuncaoComissao, " &
                                                            "A7.TipSal, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO, " &
                                                            "A20.ANO, " &
                                                            "A20.MES " &
                                                            "FROM AFPAI20 A20 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A20.CODEMP AND " &
                                                            "A7.CODFIRMA = A20.CODFIRMA AND " &
                                                            "A7.ANO = A20.ANO AND " &
                                                            "A7.MES = A20.MES AND " &
                                                            "A7.CHAPA = A20.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A20.CODEMP = @Empresa AND " &
                                                            "A20.CODFIRMA = @Firma AND " &
                                                            "A7.SECAO IN (2054, 2067) AND " &
                                                            sqlano & " AND A20.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' A successful query with no matching rows returns an empty list, not Nothing.
            Return list
        Catch ex As Exception
            ' Nothing here always means the query failed.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _13 education form over AFPAI16. It carries the same education columns (CBO, Horas, PIS) as
    ''' the other education queries. No section condition is written into its WHERE, so any
    ''' restriction on A7.SECAO has to come through sqlano or Sql. The TipoMovimento label is not
    ''' selected.
    ''' </summary>
    Public Function VerificaTodosFuncionario_13Educacao(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' sqlano and Sql must use the alias A16 for the item table. A7 and A9 keep the same
            ' aliases as in every other query, so conditions on those two can be shared across the
            ' families.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A16.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.CPF, " &
                                                            "A9.DTNASC AS DataNascimento, " &
                                                            "A7.FXSAL AS FaixaSalarial, " &
                                                            "A7.TIPMOVTO, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "A7.VINCRAIS, " &
                                                            "A7.DTAADMISSAO AS DataAdmissao, " &
                                                            "A9.CBO, " &
                                                            "A7.HSEMRAIS AS Horas, " &
                                                            "A7.JOresp AS Jornada, " &
                                                            "A9.PIS, " &
                                                            "A7.FxSal_fc_Calc, " &
                                                            "A7.MostrarSegunda, " &
                                                            "A7.FXSALFuncaoComissao, " &
                                                            "A7.DescricaoFComissao, " &
                                                            "A7.FuncaoComissao, " &
                                                            "A7.TipSal, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO, " &
                                                            "A16.ANO, " &
                                                            "A16.MES " &
                                                            "FROM AFPAI16 A16 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A16.CODEMP AND " &
                                                            "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                            "A7.ANO = A16.ANO AND " &
                                                            "A7.MES = A16.MES AND " &
                                                            "A7.CHAPA = A16.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A16.CODEMP = @Empresa AND " &
                                                            "A16.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A16.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' The list holds one row per employee and period that passed the spliced filters.
            Return list
        Catch ex As Exception
            ' Failures, including invalid SQL text built from sqlano or Sql, end here as Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Monthly list like VerificaTodosFuncionario, with A12.CODVENDES added as Item. Because the
    ''' item code is now in every row, DISTINCT keeps one row per employee, period and item. Its
    ''' Codigo/Item pairs have the shape that VerificaItemCalculo reads from contarTodos when
    ''' filtroItem is True. Failures return Nothing rather than being rethrown.
    ''' </summary>
    Public Function VerificaTodosFuncionario_Item(ByVal sqlano As String, ByVal Sql As String)
        Try

            Dim list As List(Of RelatorioFolhaPagamento)
            ' TIPMOVTO is returned twice: as the raw code and as a label through the CASE. A new
            ' movement code needs a new WHEN here and in every sibling query that repeats this
            ' list: VerificaTodosFuncionario, _13, _13_Item, _REC, _REC_Item and
            ' VerificaFuncionario. Example: an employee with two items in the period gives two
            ' rows that differ only in Item.
            list = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                           "A12.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A7.TIPMOVTO, " &
                                                           "CASE A7.TIPMOVTO " &
                                                           "WHEN 1 THEN 'Emprego' " &
                                                           "WHEN 2 THEN 'Reemprego' " &
                                                           "WHEN 3 THEN 'Dispensado' " &
                                                           "WHEN 4 THEN 'Desligado' " &
                                                           "WHEN 5 THEN 'Demitido' " &
                                                           "WHEN 6 THEN 'Pensão por Morte' " &
                                                           "WHEN 7 THEN 'Aposentado' " &
                                                           "WHEN 8 THEN 'Transferido' " &
                                                           "WHEN 9 THEN 'Aposentadoria Especial' " &
                                                           "WHEN 10 THEN 'Pensão' " &
                                                           "WHEN 11 THEN 'Auxílio Doença' " &
                                                           "WHEN 12 THEN 'Serviço Militar' " &
                                                           "WHEN 13 THEN 'Licença Maternidade' " &
                                                           "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                                           "WHEN 15 THEN 'Afastamento Temporário' " &
                                                           "WHEN 16 THEN 'Acidente de Trabalho' " &
                                                           "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                                           "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                                           "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                                           "WHEN 20 THEN 'Estagiário' " &
                                                           "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                                           "WHEN 22 THEN 'Reintegração' " &
                                                           "WHEN 23 THEN 'Falecido sem pensionista' " &
                                                           "WHEN 24 THEN 'Ex-pensionista' " &
                                                           "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                                           "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                                           "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                                           "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                                           "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                                           "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                                           "END AS TipoMovimento, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A7.JOresp AS Jornada, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A12.ANO, " &
                                                           "A12.MES, " &
                                                           "A12.CODVENDES AS Item " &
                                                           "FROM AFPAI12 A12 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A12.CODEMP AND " &
                                                           "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                           "A7.ANO = A12.ANO AND " &
                                                           "A7.MES = A12.MES AND " &
                                                           "A7.CHAPA = A12.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A12.CODEMP = @Empresa AND " &
                                                           "A12.CODFIRMA = @Firma AND " &
                                                           sqlano & " AND A12.MOVTO = @Movimento " &
                                                           Sql,
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' An employee with no AFPAI07 or AFPAI09 match for the period is missing from the
            ' list, because all joins are inner.
            Return list
        Catch ex As Exception
            ' Nothing signals failure; an empty list signals no rows.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _13 form of VerificaTodosFuncionario, reading AFPAI16. It has the same columns, including
    ''' the TipoMovimento label, and gives one row per employee and period after DISTINCT. It
    ''' declares its return type and returns Nothing on failure, whereas the monthly version is
    ''' untyped and rethrows.
    ''' </summary>
    Public Function VerificaTodosFuncionario_13(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' Every join to AFPAI07 matches on ANO and MES taken from A16. An employee with no
            ' AFPAI07 row for that exact period is dropped by the inner join rather than returned
            ' with empty fields. The same holds for an employee with no AFPAI09 row.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A16.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.CPF, " &
                                                            "A9.DTNASC AS DataNascimento, " &
                                                            "A7.FXSAL AS FaixaSalarial, " &
                                                            "A7.TIPMOVTO, " &
                                                            "CASE A7.TIPMOVTO " &
                                                            "WHEN 1 THEN 'Emprego' " &
                                                            "WHEN 2 THEN 'Reemprego' " &
                                                            "WHEN 3 THEN 'Dispensado' " &
                                                            "WHEN 4 THEN 'Desligado' " &
                                                            "WHEN 5 THEN 'Demitido' " &
                                                            "WHEN 6 THEN 'Pensão por Morte' " &
                                                            "WHEN 7 THEN 'Aposentado' " &
                                                            "WHEN 8 THEN 'Transferido' " &
                                                            "WHEN 9 THEN 'Aposentadoria Especial' " &
                                                            "WHEN 10 THEN 'Pensão' " &
                                                            "WHEN 11 THEN 'Auxílio Doença' " &
                                                            "WHEN 12 THEN 'Serviço Militar' " &
                                                            "WHEN 13 THEN 'Licença Maternidade' " &
                                                            "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                                            "WHEN 15 THEN 'Afastamento Temporário' " &
                                                            "WHEN 16 THEN 'Acidente de Trabalho' " &
                                                            "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                                            "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                                            "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                                            "WHEN 20 THEN 'Estagiário' " &
                                                            "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                                            "WHEN 22 THEN 'Reintegração' " &
                                                            "WHEN 23 THEN 'Falecido sem pensionista' " &
                                                            "WHEN 24 THEN 'Ex-pensionista' " &
                                                            "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                                            "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                                            "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                                            "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                                            "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                                            "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                                            "END AS TipoMovimento, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "A7.VINCRAIS, " &
                                                            "A7.DTAADMISSAO AS DataAdmissao, " &
                                                            "A7.JOresp AS Jornada, " &
                                                            "A7.FxSal_fc_Calc, " &
                                                            "A7.MostrarSegunda, " &
                                                            "A7.FXSALFuncaoComissao, " &
                                                            "A7.DescricaoFComissao, " &
                                                            "A7.FuncaoComissao, " &
                                                            "A7.TipSal, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO, " &
                                                            "A16.ANO, " &
                                                            "A16.MES " &
                                                            "FROM AFPAI16 A16 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A16.CODEMP AND " &
                                                            "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                            "A7.ANO = A16.ANO AND " &
                                                            "A7.MES = A16.MES AND " &
                                                            "A7.CHAPA = A16.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A16.CODEMP = @Empresa AND " &
                                                            "A16.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A16.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' Empty list when nothing matched; the list is never Nothing on success.
            Return list
        Catch ex As Exception
            ' Any exception is turned into Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _13 list with A16.CODVENDES as Item, the AFPAI16 form of VerificaTodosFuncionario_Item. Its
    ''' Codigo/Item pairs match what VerificaItemCalculo_13 reads from contarTodos.
    ''' </summary>
    Public Function VerificaTodosFuncionario_13_Item(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' With Item selected, an employee with N distinct item codes in AFPAI16 for the period
            ' comes back N times. Rows that agree on every selected column, code included,
            ' collapse under DISTINCT.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A16.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.CPF, " &
                                                            "A9.DTNASC AS DataNascimento, " &
                                                            "A7.FXSAL AS FaixaSalarial, " &
                                                            "A7.TIPMOVTO, " &
                                                            "CASE A7.TIPMOVTO " &
                                                            "WHEN 1 THEN 'Emprego' " &
                                                            "WHEN 2 THEN 'Reemprego' " &
                                                            "WHEN 3 THEN 'Dispensado' " &
                                                            "WHEN 4 THEN 'Desligado' " &
                                                            "WHEN 5 THEN 'Demitido' " &
                                                            "WHEN 6 THEN 'Pensão por Morte' " &
                                                            "WHEN 7 THEN 'Aposentado' " &
                                                            "WHEN 8 THEN 'Transferido' " &
                                                            "WHEN 9 THEN 'Aposentadoria Especial' " &
                                                            "WHEN 10 THEN 'Pensão' " &
                                                            "WHEN 11 THEN 'Auxílio Doença' " &
                                                            "WHEN 12 THEN 'Serviço Militar' " &
                                                            "WHEN 13 THEN 'Licença Maternidade' " &
                                                            "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                                            "WHEN 15 THEN 'Afastamento Temporário' " &
                                                            "WHEN 16 THEN 'Acidente de Trabalho' " &
                                                            "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                                            "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                                            "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                                            "WHEN 20 THEN 'Estagiário' " &
                                                            "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                                            "WHEN 22 THEN 'Reintegração' " &
                                                            "WHEN 23 THEN 'Falecido sem pensionista' " &
                                                            "WHEN 24 THEN 'Ex-pensionista' " &
                                                            "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                                            "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                                            "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                                            "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                                            "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                                            "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                                            "END AS TipoMovimento, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "A7.VINCRAIS, " &
                                                            "A7.DTAADMISSAO AS DataAdmissao, " &
                                                            "A7.JOresp AS Jornada, " &
                                                            "A7.FxSal_fc_Calc, " &
                                                            "A7.MostrarSegunda, " &
                                                            "A7.FXSALFuncaoComissao, " &
                                                            "A7.DescricaoFComissao, " &
                                                            "A7.FuncaoComissao, " &
                                                            "A7.TipSal, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO, " &
                                                            "A16.ANO, " &
                                                            "A16.MES, " &
                                                            "A16.CODVENDES AS Item " &
                                                            "FROM AFPAI16 A16 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A16.CODEMP AND " &
                                                            "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                            "A7.ANO = A16.ANO AND " &
                                                            "A7.MES = A16.MES AND " &
                                                            "A7.CHAPA = A16.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A16.CODEMP = @Empresa AND " &
                                                            "A16.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A16.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' The rows can be grouped by Codigo to find each employee's item codes.
            Return list
        Catch ex As Exception
            ' Returns Nothing on failure, so callers passing the result on as contarTodos must
            ' check it first.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC form of VerificaTodosFuncionario, reading AFPAI20. It gives one row per employee and
    ''' period and includes the TipoMovimento label. Failures return Nothing.
    ''' </summary>
    Public Function VerificaTodosFuncionario_REC(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' sqlano lands after the firm condition and Sql after the movement condition. With an
            ' empty Sql the statement ends at the movement condition and its trailing space. Any
            ' item-table column in either fragment must be written with the alias A20.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                           "A20.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A7.TIPMOVTO, " &
                                                           "CASE A7.TIPMOVTO " &
                                                           "WHEN 1 THEN 'Emprego' " &
                                                           "WHEN 2 THEN 'Reemprego' " &
                                                           "WHEN 3 THEN 'Dispensado' " &
                                                           "WHEN 4 THEN 'Desligado' " &
                                                           "WHEN 5 THEN 'Demitido' " &
                                                           "WHEN 6 THEN 'Pensão por Morte' " &
                                                           "WHEN 7 THEN 'Aposentado' " &
                                                           "WHEN 8 THEN 'Transferido' " &
                                                           "WHEN 9 THEN 'Aposentadoria Especial' " &
                                                           "WHEN 10 THEN 'Pensão' " &
                                                           "WHEN 11 THEN 'Auxílio Doença' " &
                                                           "WHEN 12 THEN 'Serviço Militar' " &
                                                           "WHEN 13 THEN 'Licença Maternidade' " &
                                                           "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                                           "WHEN 15 THEN 'Afastamento Temporário' " &
                                                           "WHEN 16 THEN 'Acidente de Trabalho' " &
                                                           "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                                           "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                                           "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                                           "WHEN 20 THEN 'Estagiário' " &
                                                           "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                                           "WHEN 22 THEN 'Reintegração' " &
                                                           "WHEN 23 THEN 'Falecido sem pensionista' " &
                                                           "WHEN 24 THEN 'Ex-pensionista' " &
                                                           "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                                           "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                                           "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                                           "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                                           "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                                           "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                                           "END AS TipoMovimento, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A7.JOresp AS Jornada, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A20.ANO, " &
                                                           "A20.MES " &
                                                           "FROM AFPAI20 A20 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A20.CODEMP AND " &
                                                           "A7.CODFIRMA = A20.CODFIRMA AND " &
                                                           "A7.ANO = A20.ANO AND " &
                                                           "A7.MES = A20.MES AND " &
                                                           "A7.CHAPA = A20.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A20.CODEMP = @Empresa AND " &
                                                           "A20.CODFIRMA = @Firma AND " &
                                                           sqlano & " AND A20.MOVTO = @Movimento " &
                                                           Sql,
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' The result lists each employee once per period, because no item column is selected.
            Return list
        Catch ex As Exception
            ' Nothing means the query failed.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC item list over AFPAI20. It gives one row per employee, period and item code, and it
    ''' pairs with VerificaItemCalculo_REC the same way the other _Item lists pair with their item
    ''' methods.
    ''' </summary>
    Public Function VerificaTodosFuncionario_REC_Item(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' Only the fixed company, firm and movement values are bound as parameters. The period
            ' and any further filters arrive as text through sqlano and Sql, so the period must be
            ' written into sqlano by the caller.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                           "A20.CHAPA AS Codigo, " &
                                           "A9.DIGITO, " &
                                           "A9.NOME, " &
                                           "A9.CPF, " &
                                           "A9.DTNASC AS DataNascimento, " &
                                           "A7.FXSAL AS FaixaSalarial, " &
                                           "A7.TIPMOVTO, " &
                                           "CASE A7.TIPMOVTO " &
                                           "WHEN 1 THEN 'Emprego' " &
                                           "WHEN 2 THEN 'Reemprego' " &
                                           "WHEN 3 THEN 'Dispensado' " &
                                           "WHEN 4 THEN 'Desligado' " &
                                           "WHEN 5 THEN 'Demitido' " &
                                           "WHEN 6 THEN 'Pensão por Morte' " &
                                           "WHEN 7 THEN 'Aposentado' " &
                                           "WHEN 8 THEN 'Transferido' " &
                                           "WHEN 9 THEN 'Aposentadoria Especial' " &
                                           "WHEN 10 THEN 'Pensão' " &
                                           "WHEN 11 THEN 'Auxílio Doença' " &
                                           "WHEN 12 THEN 'Serviço Militar' " &
                                           "WHEN 13 THEN 'Licença Maternidade' " &
                                           "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                           "WHEN 15 THEN 'Afastamento Temporário' " &
                                           "WHEN 16 THEN 'Acidente de Trabalho' " &
                                           "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                           "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                           "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                           "WHEN 20 THEN 'Estagiário' " &
                                           "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                           "WHEN 22 THEN 'Reintegração' " &
                                           "WHEN 23 THEN 'Falecido sem pensionista' " &
                                           "WHEN 24 THEN 'Ex-pensionista' " &
                                           "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                           "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                           "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                           "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                           "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                           "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                           "END AS TipoMovimento, " &
                                           "A7.SECAO, " &
                                           "A7.CGFUNCAO, " &
                                           "A7.FUNCDESCR, " &
                                           "A7.VINCRAIS, " &
                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                           "A7.JOresp AS Jornada, " &
                                           "A7.FxSal_fc_Calc, " &
                                           "A7.MostrarSegunda, " &
                                           "A7.FXSALFuncaoComissao, " &
                                           "A7.DescricaoFComissao, " &
                                           "A7.FuncaoComissao, " &
                                           "A7.TipSal, " &
                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                           "A7.ATIVID, " &
                                           "A7.DTDEMISSAO, " &
                                           "A20.ANO, " &
                                           "A20.MES, " &
                                           "A20.CODVENDES AS Item " &
                                           "FROM AFPAI20 A20 " &
                                           "INNER JOIN AFPAI07 A7 ON " &
                                           "A7.CODEMP = A20.CODEMP AND " &
                                           "A7.CODFIRMA = A20.CODFIRMA AND " &
                                           "A7.ANO = A20.ANO AND " &
                                           "A7.MES = A20.MES AND " &
                                           "A7.CHAPA = A20.CHAPA " &
                                           "INNER JOIN AFPAI09 A9 ON " &
                                           "A9.CODEMP = A7.CODEMP AND " &
                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                           "A9.CHAPA = A7.CHAPA " &
                                           "WHERE " &
                                           "A20.CODEMP = @Empresa AND " &
                                           "A20.CODFIRMA = @Firma AND " &
                                           sqlano & " AND A20.MOVTO = @Movimento " &
                                           Sql,
                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' Returns one row per item code per employee and period.
            Return list
        Catch ex As Exception
            ' Nothing is returned on any failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the monthly record of one employee for one year and month from AFPAI12. Unlike the
    ''' list queries, every filter is a bound parameter, so the caller supplies no SQL text. It adds
    ''' A9.PensaoJudicial to the usual columns and keeps the TipoMovimento label. DISTINCT folds the
    ''' employee's item rows into one. The list is empty when the employee has no AFPAI12 row in
    ''' that period or no matching AFPAI07 or AFPAI09 row.
    ''' </summary>
    Public Function VerificaFuncionario(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' Codigo is a String compared with A12.CHAPA, while the Valor methods below take
            ' Codigo as an Integer for the same column. The period filters are ANDed with the
            ' company, firm and movement conditions, so only one period is ever returned.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A9.PensaoJudicial, " &
                                                           "A7.TIPMOVTO, " &
                                                           "CASE A7.TIPMOVTO " &
                                                           "WHEN 1 THEN 'Emprego' " &
                                                           "WHEN 2 THEN 'Reemprego' " &
                                                           "WHEN 3 THEN 'Dispensado' " &
                                                           "WHEN 4 THEN 'Desligado' " &
                                                           "WHEN 5 THEN 'Demitido' " &
                                                           "WHEN 6 THEN 'Pensão por Morte' " &
                                                           "WHEN 7 THEN 'Aposentado' " &
                                                           "WHEN 8 THEN 'Transferido' " &
                                                           "WHEN 9 THEN 'Aposentadoria Especial' " &
                                                           "WHEN 10 THEN 'Pensão' " &
                                                           "WHEN 11 THEN 'Auxílio Doença' " &
                                                           "WHEN 12 THEN 'Serviço Militar' " &
                                                           "WHEN 13 THEN 'Licença Maternidade' " &
                                                           "WHEN 14 THEN 'Licença s/ Remuneração' " &
                                                           "WHEN 15 THEN 'Afastamento Temporário' " &
                                                           "WHEN 16 THEN 'Acidente de Trabalho' " &
                                                           "WHEN 17 THEN 'Aposentadoria por Invalidez' " &
                                                           "WHEN 18 THEN 'Aposentadoria por Tempo de Serviço' " &
                                                           "WHEN 19 THEN 'Aposentadoria por Idade' " &
                                                           "WHEN 20 THEN 'Estagiário' " &
                                                           "WHEN 21 THEN 'Aposentadoria Compulsória' " &
                                                           "WHEN 22 THEN 'Reintegração' " &
                                                           "WHEN 23 THEN 'Falecido sem pensionista' " &
                                                           "WHEN 24 THEN 'Ex-pensionista' " &
                                                           "WHEN 25 THEN 'Aposentadoria integral por tempo de contruibuição' " &
                                                           "WHEN 26 THEN 'Aposentadoria proporcional por tempo de contruibuição' " &
                                                           "WHEN 27 THEN 'Pensão por morte de servidor ativo' " &
                                                           "WHEN 28 THEN 'Pensão por morte de aposentado por idade' " &
                                                           "WHEN 29 THEN 'Pensão por morte de aposentado por tempo de contribuição' " &
                                                           "WHEN 30 THEN 'Pensão por morte de aposentado por invalidez' " &
                                                           "END AS TipoMovimento, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A7.JOresp AS Jornada, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A12.ANO, " &
                                                           "A12.MES " &
                                                           "FROM AFPAI12 A12 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A12.CODEMP AND " &
                                                           "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                           "A7.ANO = A12.ANO AND " &
                                                           "A7.MES = A12.MES AND " &
                                                           "A7.CHAPA = A12.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A12.CODEMP = @Empresa AND " &
                                                           "A12.CODFIRMA = @Firma AND " &
                                                           "A12.MOVTO = @Movimento AND " &
                                                           "A12.CHAPA = @Codigo AND " &
                                                           "A12.ANO = @Ano AND " &
                                                           "A12.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Normally holds a single row for the employee. It holds more only if the joined
            ' tables yield several distinct combinations.
            Return list
        Catch ex As Exception
            ' Nothing distinguishes a failed query from an employee simply absent in the period,
            ' which yields an empty list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Education form of VerificaFuncionario. It adds CBO, Horas and PIS and leaves out
    ''' PensaoJudicial and the TipoMovimento label. Unlike the education list queries it applies no
    ''' section filter, so it returns the employee whatever A7.SECAO holds.
    ''' </summary>
    Public Function VerificaFuncionarioEducacao(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' The anonymous object supplies Empresa, Firma, Movimento, Codigo, Ano and Mes. Ano
            ' and Mes are typed Integer here, so the period is passed as numbers, not as the text
            ' fragments the list queries accept.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A7.TIPMOVTO, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A9.CBO, " &
                                                           "A7.HSEMRAIS AS Horas, " &
                                                           "A7.JORESP AS Jornada, " &
                                                           "A9.PIS, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A12.ANO, " &
                                                           "A12.MES " &
                                                           "FROM AFPAI12 A12 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A12.CODEMP AND " &
                                                           "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                           "A7.ANO = A12.ANO AND " &
                                                           "A7.MES = A12.MES AND " &
                                                           "A7.CHAPA = A12.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A12.CODEMP = @Empresa AND " &
                                                           "A12.CODFIRMA = @Firma AND " &
                                                           "A12.MOVTO = @Movimento AND " &
                                                           "A12.CHAPA = @Codigo AND " &
                                                           "A12.ANO = @Ano AND " &
                                                           "A12.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Empty list when the employee has no item rows in the period.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Single-employee _13 lookup over AFPAI16. It returns PensaoJudicial but neither TIPMOVTO nor
    ''' its label, so this query does not fill those properties.
    ''' </summary>
    Public Function VerificaFuncionario_13(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' With no AFPAI16 row for the given CHAPA, ANO and MES the list is empty, not Nothing.
            ' Nothing is kept for a failed query.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A9.PensaoJudicial, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A7.JOresp AS Jornada, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A16.ANO, " &
                                                           "A16.MES " &
                                                           "FROM AFPAI16 A16 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A16.CODEMP AND " &
                                                           "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                           "A7.ANO = A16.ANO AND " &
                                                           "A7.MES = A16.MES AND " &
                                                           "A7.CHAPA = A16.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A16.CODEMP = @Empresa AND " &
                                                           "A16.CODFIRMA = @Firma AND " &
                                                           "A16.MOVTO = @Movimento AND " &
                                                           "A16.CHAPA = @Codigo AND " &
                                                           "A16.ANO = @Ano AND " &
                                                           "A16.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' The result lists the employee once, unless the joins produce distinct variants.
            Return list
        Catch ex As Exception
            ' Any exception becomes Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Education form of VerificaFuncionario_13. It returns PensaoJudicial plus CBO, Horas and PIS,
    ''' with no movement-type fields and no section filter.
    ''' </summary>
    Public Function VerificaFuncionario_13Educacao(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' The joins and filters match VerificaFuncionario_13 exactly; only the column list
            ' differs.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A9.PensaoJudicial, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A9.CBO, " &
                                                           "A7.HSEMRAIS AS Horas, " &
                                                           "A7.JORESP AS Jornada, " &
                                                           "A9.PIS, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A16.ANO, " &
                                                           "A16.MES " &
                                                           "FROM AFPAI16 A16 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A16.CODEMP AND " &
                                                           "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                           "A7.ANO = A16.ANO AND " &
                                                           "A7.MES = A16.MES AND " &
                                                           "A7.CHAPA = A16.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A16.CODEMP = @Empresa AND " &
                                                           "A16.CODFIRMA = @Firma AND " &
                                                           "A16.MOVTO = @Movimento AND " &
                                                           "A16.CHAPA = @Codigo AND " &
                                                           "A16.ANO = @Ano AND " &
                                                           "A16.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Empty list when there is no match.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Single-employee _REC lookup over AFPAI20 with the same columns as VerificaFuncionario_13.
    ''' PensaoJudicial is included, and the movement-type fields are not.
    ''' </summary>
    Public Function VerificaFuncionario_REC(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' All six values are bound parameters. Codigo matches A20.CHAPA, and Ano/Mes match the
            ' A20 period, which the AFPAI07 join then reuses.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A9.PensaoJudicial, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A7.JOresp AS Jornada, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A20.ANO, " &
                                                           "A20.MES " &
                                                           "FROM AFPAI20 A20 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A20.CODEMP AND " &
                                                           "A7.CODFIRMA = A20.CODFIRMA AND " &
                                                           "A7.ANO = A20.ANO AND " &
                                                           "A7.MES = A20.MES AND " &
                                                           "A7.CHAPA = A20.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A20.CODEMP = @Empresa AND " &
                                                           "A20.CODFIRMA = @Firma AND " &
                                                           "A20.MOVTO = @Movimento AND " &
                                                           "A20.CHAPA = @Codigo AND " &
                                                           "A20.ANO = @Ano AND " &
                                                           "A20.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Empty list when the employee has no AFPAI20 row for the period.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Education form of VerificaFuncionario_REC. It adds CBO, Horas and PIS and keeps
    ''' PensaoJudicial. No section filter is applied.
    ''' </summary>
    Public Function VerificaFuncionario_RECEducacao(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' Same joins and bound filters as VerificaFuncionario_REC, reading AFPAI20 under the
            ' alias A20.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.CPF, " &
                                                           "A9.DTNASC AS DataNascimento, " &
                                                           "A7.FXSAL AS FaixaSalarial, " &
                                                           "A9.PensaoJudicial, " &
                                                           "A7.SECAO, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "A7.VINCRAIS, " &
                                                           "A7.DTAADMISSAO AS DataAdmissao, " &
                                                           "A9.CBO, " &
                                                           "A7.HSEMRAIS AS Horas, " &
                                                           "A7.JORESP AS Jornada, " &
                                                           "A9.PIS, " &
                                                           "A7.FxSal_fc_Calc, " &
                                                           "A7.MostrarSegunda, " &
                                                           "A7.FXSALFuncaoComissao, " &
                                                           "A7.DescricaoFComissao, " &
                                                           "A7.FuncaoComissao, " &
                                                           "A7.TipSal, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO, " &
                                                           "A20.ANO, " &
                                                           "A20.MES " &
                                                           "FROM AFPAI20 A20 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A20.CODEMP AND " &
                                                           "A7.CODFIRMA = A20.CODFIRMA AND " &
                                                           "A7.ANO = A20.ANO AND " &
                                                           "A7.MES = A20.MES AND " &
                                                           "A7.CHAPA = A20.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A20.CODEMP = @Empresa AND " &
                                                           "A20.CODFIRMA = @Firma AND " &
                                                           "A20.MOVTO = @Movimento AND " &
                                                           "A20.CHAPA = @Codigo AND " &
                                                           "A20.ANO = @Ano AND " &
                                                           "A20.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Returns the employee's row or rows for the period.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the calculation items of one employee for one period from AFPAI12: code,
    ''' description, hours, value and CODTAB. Each item is described by the AFPAI03 row for the same
    ''' company, firm, period and code. With filtroItem True, only the item codes that contarTodos
    ''' lists for this employee are returned; otherwise all the employee's items are. Both branches
    ''' order by item code, and failures are rethrown. The return type is undeclared, so callers
    ''' receive Object that holds a List(Of ConsultaCalculo).
    ''' </summary>
    Public Function VerificaItemCalculo(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer, ByVal contarTodos As List(Of RelatorioFolhaPagamento), filtroItem As Boolean)
        Try
            ' The branch choice decides whether contarTodos is read at all. With False it is
            ' ignored and may even be Nothing.
            If filtroItem = True Then
                ' The statement is left open after IN ( so the loop below can append the item
                ' codes as literal text. Items that exist in AFPAI12 but have no AFPAI03 row for
                ' the same period are dropped by the inner join in either branch.
                Dim sql As String = "SELECT A12.CHAPA AS CODIGO, A12.CODVENDES AS Item, A3.desres AS Descricao, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.ANO, A12.MES, A3.CODTAB " &
                                            "FROM AFPAI12 A12 " &
                                           "INNER JOIN AFPAI03 A3 " &
                                            "ON A3.CODEMP = A12.CODEMP AND " &
                                                    "A3.CODFIRMA = A12.CODFIRMA AND " &
                                                    "A3.ANO = A12.ANO AND " &
                                                    "A3.MES = A12.MES AND " &
                                                    "A3.CODVENDES = A12.CODVENDES " &
                                           "WHERE A12.CODEMP = @Empresa AND " &
                                               "A12.CODFIRMA = @Firma AND " &
                                                    "A12.ANO = @Ano AND " &
                                                    "A12.MES = @Mes AND " &
                                                    "A12.CHAPA = @Codigo AND " &
                                               "A12.MOVTO = @Movimento AND " &
                                               "A12.CODVENDES IN ("
                ' Only contarTodos entries whose Codigo equals codigo contribute codes. A list
                ' covering many employees, such as the result of VerificaTodosFuncionario_Item,
                ' can therefore be passed unchanged for each one.
                Dim lista = contarTodos.Where(Function(x) x.Codigo = codigo).ToList()
                ' Worked example: matching entries with Item 1, 5 and 12. At i = 0 the loop
                ' appends 1 and a comma, at i = 1 it appends 5 and a comma, and at i = 2, the last
                ' index, it appends 12 alone. The result is IN (1,5,12). Repeated codes would give
                ' IN (1,1,5), which still matches each row once.
                For i As Integer = 0 To lista.Count - 1
                    ' The last code is written without a comma so the list closes at the
                    ' parenthesis. contarTodos must hold at least one entry for codigo: with none,
                    ' nothing is written, the text reads IN (), the database rejects the
                    ' statement, and the exception propagates through the Catch.
                    If i = lista.Count - 1 Then
                        sql &= lista(i).Item.ToString()
                    Else
                        sql &= lista(i).Item.ToString() & ","
                    End If
                Next
                ' ORDER BY follows the closing parenthesis, so the rows arrive in ascending item
                ' code.
                sql &= ") ORDER BY A12.CODVENDES"

                ' Ano and Mes restrict A12, and through the join also A3, to the same period.
                ' codigo supplies @Codigo, and the IN list is already part of the text.
                Dim list As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)(sql, New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento, codigo}).ToList()
                Return list
            Else
                ' Unfiltered branch: the same statement without the IN clause. It returns every
                ' item the employee has in AFPAI12 for the period, provided AFPAI03 describes that
                ' item for the same period.
                Dim sql As String = "SELECT A12.CHAPA AS CODIGO, A12.CODVENDES AS Item, A3.desres AS Descricao, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.ANO, A12.MES, A3.CODTAB " &
                                            "FROM AFPAI12 A12 " &
                                           "INNER JOIN AFPAI03 A3 " &
                                            "ON A3.CODEMP = A12.CODEMP AND " &
                                                    "A3.CODFIRMA = A12.CODFIRMA AND " &
                                                    "A3.ANO = A12.ANO AND " &
                                                    "A3.MES = A12.MES AND " &
                                                    "A3.CODVENDES = A12.CODVENDES " &
                                           "WHERE A12.CODEMP = @Empresa AND " &
                                               "A12.CODFIRMA = @Firma AND " &
                                                    "A12.ANO = @Ano AND " &
                                                    "A12.MES = @Mes AND " &
                                                    "A12.CHAPA = @Codigo AND " &
                                               "A12.MOVTO = @Movimento " &
                                           "ORDER BY A12.CODVENDES"
                ' Same parameter object as the filtered branch, so both branches bind identical
                ' values.
                Dim list As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)(sql, New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento, codigo}).ToList()
                Return list
            End If
        Catch ex As Exception
            ' Rethrown, so a bad IN list or a database failure reaches the caller. The _13 and
            ' _REC forms return Nothing instead.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 form of VerificaItemCalculo with the same two branches. Here failures return
    ''' Nothing. The filtered branch uses SELECT DISTINCT, so identical item rows are collapsed only
    ''' when filtroItem is True. The return type is undeclared, as in the monthly version.
    ''' </summary>
    Public Function VerificaItemCalculo_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer, ByVal contarTodos As List(Of RelatorioFolhaPagamento), filtroItem As Boolean)
        Try
            If filtroItem = True Then
                ' The filtered text declares the alias with AS; the unfiltered one does not. Both
                ' forms name the same AFPAI16 alias. AFPAI03 is joined on the A16 period.
                Dim sql As String = "SELECT DISTINCT A16.CHAPA AS CODIGO, A16.CODVENDES AS Item, A3.desres AS Descricao, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.ANO, A16.MES, A3.CODTAB " &
                                            "FROM AFPAI16 AS A16 " &
                                           "INNER JOIN AFPAI03 A3 " &
                                            "ON A3.CODEMP = A16.CODEMP AND " &
                                                    "A3.CODFIRMA = A16.CODFIRMA AND " &
                                                    "A3.ANO = A16.ANO AND " &
                                                    "A3.MES = A16.MES AND " &
                                                    "A3.CODVENDES = A16.CODVENDES " &
                                           "WHERE A16.CODEMP = @Empresa AND " &
                                               "A16.CODFIRMA = @Firma AND " &
                                                    "A16.ANO = @Ano AND " &
                                                    "A16.MES = @Mes AND " &
                                                    "A16.CHAPA = @Codigo AND " &
                                               "A16.movto = @Movimento AND " &
                                               "A16.CODVENDES IN ("
                ' Builds the code list as VerificaItemCalculo does: entries for other employees
                ' are skipped, and the last code gets no trailing comma. If no entry matches, the
                ' text reads IN (), the query fails, and the Catch returns Nothing.
                Dim lista = contarTodos.Where(Function(x) x.Codigo = codigo).ToList()
                For i As Integer = 0 To lista.Count - 1
                    If i = lista.Count - 1 Then
                        sql &= lista(i).Item.ToString()
                    Else
                        sql &= lista(i).Item.ToString() & ","
                    End If
                Next
                ' Closes the list and orders by item code.
                sql &= ") ORDER BY A16.CODVENDES"

                ' Binds the same six values as the unfiltered branch; the codes are already in the
                ' text.
                Dim list As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)(sql, New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento, codigo}).ToList()
                Return list
            Else
                ' The unfiltered branch passes the SQL inline instead of through a variable. It
                ' returns all the employee's AFPAI16 items that AFPAI03 describes for the period,
                ' in ascending code.
                Dim list As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A16.CHAPA AS CODIGO, A16.CODVENDES AS Item, A3.desres AS Descricao, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.ANO, A16.MES, A3.CODTAB " &
                                            "FROM AFPAI16 A16 " &
                                           "INNER JOIN AFPAI03 A3 " &
                                            "ON A3.CODEMP = A16.CODEMP AND " &
                                                    "A3.CODFIRMA = A16.CODFIRMA AND " &
                                                    "A3.ANO = A16.ANO AND " &
                                                    "A3.MES = A16.MES AND " &
                                                    "A3.CODVENDES = A16.CODVENDES " &
                                           "WHERE A16.CODEMP = @Empresa AND " &
                                               "A16.CODFIRMA = @Firma AND " &
                                                    "A16.ANO = @Ano AND " &
                                                    "A16.MES = @Mes AND " &
                                                    "A16.CHAPA = @Codigo AND " &
                                               "A16.MOVTO = @Movimento " &
                                           "ORDER BY A16.CODVENDES ",
                                           New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento, codigo}).ToList()
                Return list
            End If
        Catch ex As Exception
            ' Nothing here can mean a failed query or, in the filtered branch, an empty code list
            ' for codigo.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI20 form of VerificaItemCalculo. filtroItem is Optional with the default Nothing, which
    ''' for a Boolean is False, so leaving it out selects the unfiltered branch. Failures return
    ''' Nothing. Neither branch uses DISTINCT.
    ''' </summary>
    Public Function VerificaItemCalculo_REC(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer, ByVal contarTodos As List(Of RelatorioFolhaPagamento), Optional ByVal filtroItem As Boolean = Nothing)
        Try
            ' Comparing with True gives the same result as testing filtroItem directly. The Else
            ' branch covers both False and the omitted argument.
            If filtroItem = True Then
                ' The statement is left open after IN ( for the loop below; AFPAI03 is joined on
                ' the A20 period.
                Dim sql As String = "SELECT A20.CHAPA AS CODIGO, A20.CODVENDES AS Item, A3.desres AS Descricao, A20.HVENDES AS Horas, A20.VALVENDES AS Valor, A20.ANO, A20.MES, A3.CODTAB " &
                                            "FROM AFPAI20 AS A20 " &
                                           "INNER JOIN AFPAI03 A3 " &
                                            "ON A3.CODEMP = A20.CODEMP AND " &
                                                    "A3.CODFIRMA = A20.CODFIRMA AND " &
                                                    "A3.ANO = A20.ANO AND " &
                                                    "A3.MES = A20.MES AND " &
                                                    "A3.CODVENDES = A20.CODVENDES " &
                                           "WHERE A20.CODEMP = @Empresa AND " &
                                               "A20.CODFIRMA = @Firma AND " &
                                                    "A20.ANO = @Ano AND " &
                                                    "A20.MES = @Mes AND " &
                                                    "A20.CHAPA = @Codigo AND " &
                                               "A20.movto = @Movimento AND " &
                                               "A20.CODVENDES IN ("
                ' Builds the IN list from contarTodos as the other two item methods do. For
                ' example, matching entries with Items 1 and 5 give IN (1,5).
                Dim lista = contarTodos.Where(Function(x) x.Codigo = codigo).ToList()
                For i As Integer = 0 To lista.Count - 1
                    If i = lista.Count - 1 Then
                        sql &= lista(i).Item.ToString()
                    Else
                        sql &= lista(i).Item.ToString() & ","
                    End If
                Next
                sql &= ") ORDER BY A20.CODVENDES"

                ' The codes are embedded as text, and the remaining values are bound parameters.
                Dim list As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)(sql, New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento, codigo}).ToList()
                Return list
            Else
                ' The unfiltered branch returns every AFPAI20 item the employee has for the period
                ' that AFPAI03 describes, in ascending code.
                Dim list As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A20.CHAPA AS CODIGO, A20.CODVENDES AS Item, A3.desres AS Descricao, A20.HVENDES AS Horas, A20.VALVENDES AS Valor, A20.ANO, A20.MES, A3.CODTAB " &
                                            "FROM AFPAI20 A20 " &
                                           "INNER JOIN AFPAI03 A3 " &
                                            "ON A3.CODEMP = A20.CODEMP AND " &
                                                    "A3.CODFIRMA = A20.CODFIRMA AND " &
                                                    "A3.ANO = A20.ANO AND " &
                                                    "A3.MES = A20.MES AND " &
                                                    "A3.CODVENDES = A20.CODVENDES " &
                                           "WHERE A20.CODEMP = @Empresa AND " &
                                               "A20.CODFIRMA = @Firma AND " &
                                                    "A20.ANO = @Ano AND " &
                                                    "A20.MES = @Mes AND " &
                                                    "A20.CHAPA = @Codigo AND " &
                                               "A20.MOVTO = @Movimento " &
                                           "ORDER BY A20.CODVENDES",
                                           New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, [Shared].Movimento, codigo}).ToList()
                Return list
            End If
        Catch ex As Exception
            ' Nothing on failure or on an empty IN list.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Summary (_Resumida) list for AFPAI16. It gives one row per employee and period, with address
    ''' and phone fields from AFPAI09 and section, function and work location from AFPAI07. It has
    ''' no salary, CPF, birth-date or movement-type columns. The dismissal date is aliased
    ''' DataDemissao here, while the full queries return it under the raw name DTDEMISSAO, so the
    ''' two families hand the date to Dapper under different column names.
    ''' </summary>
    Public Function VerificaTodosFuncionario13_Resumida(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' ISNULL(A7.LocalTrabalho, 0) returns 0 instead of NULL when no work location is
            ' recorded, so LocalTrabalho is never NULL in these results. sqlano and Sql must
            ' reference A16 for the item table.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A16.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.ENDERECO, " &
                                                            "A9.BAIRRO, " &
                                                            "A9.CIDADE, " &
                                                            "A9.UF, " &
                                                            "A9.CEP, " &
                                                            "A9.EXT_CEP, " &
                                                            "A9.DDD, " &
                                                            "A9.TELEFONE, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO AS DataDemissao, " &
                                                            "A16.ANO, " &
                                                            "A16.MES " &
                                                            "FROM AFPAI16 A16 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A16.CODEMP AND " &
                                                            "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                            "A7.ANO = A16.ANO AND " &
                                                            "A7.MES = A16.MES AND " &
                                                            "A7.CHAPA = A16.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A16.CODEMP = @Empresa AND " &
                                                            "A16.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A16.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' One row per employee and period.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _Item form of the AFPAI16 summary list. A16.CODVENDES is added as Item, so DISTINCT keeps
    ''' one row per employee, period and item instead of one per employee and period.
    ''' </summary>
    Public Function VerificaTodosFuncionario13_Resumida_Item(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' Only company, firm and movement are bound. The period and any extra filters come in
            ' as text through sqlano and Sql and are spliced around the movement condition.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A16.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.ENDERECO, " &
                                                            "A9.BAIRRO, " &
                                                            "A9.CIDADE, " &
                                                            "A9.UF, " &
                                                            "A9.CEP, " &
                                                            "A9.EXT_CEP, " &
                                                            "A9.DDD, " &
                                                            "A9.TELEFONE, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO AS DataDemissao, " &
                                                            "A16.ANO, " &
                                                            "A16.MES, " &
                                                            "A16.CODVENDES AS Item " &
                                                            "FROM AFPAI16 A16 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A16.CODEMP AND " &
                                                            "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                            "A7.ANO = A16.ANO AND " &
                                                            "A7.MES = A16.MES AND " &
                                                            "A7.CHAPA = A16.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A16.CODEMP = @Empresa AND " &
                                                            "A16.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A16.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' Each employee appears once for each distinct item code.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Summary list over AFPAI20, the _REC form of VerificaTodosFuncionario13_Resumida. It has the
    ''' same columns and the DataDemissao alias, and gives one row per employee and period.
    ''' </summary>
    Public Function VerificaTodosFuncionarioREC_Resumida(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' Any item-table column in sqlano or Sql must use the alias A20; A7 and A9 columns
            ' work as in the other families.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A20.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.ENDERECO, " &
                                                            "A9.BAIRRO, " &
                                                            "A9.CIDADE, " &
                                                            "A9.UF, " &
                                                            "A9.CEP, " &
                                                            "A9.EXT_CEP, " &
                                                            "A9.DDD, " &
                                                            "A9.TELEFONE, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO AS DataDemissao, " &
                                                            "A20.ANO, " &
                                                            "A20.MES " &
                                                            "FROM AFPAI20 A20 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A20.CODEMP AND " &
                                                            "A7.CODFIRMA = A20.CODFIRMA AND " &
                                                            "A7.ANO = A20.ANO AND " &
                                                            "A7.MES = A20.MES AND " &
                                                            "A7.CHAPA = A20.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A20.CODEMP = @Empresa AND " &
                                                            "A20.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A20.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' Empty list when nothing matches.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _Item form of the AFPAI20 summary list, with one row per employee, period and item code.
    ''' </summary>
    Public Function VerificaTodosFuncionarioREC_Resumida_Item(ByVal sqlano As String, ByVal Sql As String) As List(Of RelatorioFolhaPagamento)
        Try
            ' Adding CODVENDES to the DISTINCT column set is what turns the per-employee list into
            ' a per-item list.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A20.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.ENDERECO, " &
                                                            "A9.BAIRRO, " &
                                                            "A9.CIDADE, " &
                                                            "A9.UF, " &
                                                            "A9.CEP, " &
                                                            "A9.EXT_CEP, " &
                                                            "A9.DDD, " &
                                                            "A9.TELEFONE, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO AS DataDemissao, " &
                                                            "A20.ANO, " &
                                                            "A20.MES, " &
                                                            "A20.CODVENDES AS Item " &
                                                            "FROM AFPAI20 A20 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A20.CODEMP AND " &
                                                            "A7.CODFIRMA = A20.CODFIRMA AND " &
                                                            "A7.ANO = A20.ANO AND " &
                                                            "A7.MES = A20.MES AND " &
                                                            "A7.CHAPA = A20.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A20.CODEMP = @Empresa AND " &
                                                            "A20.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A20.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' Returns one row per item code for each employee.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Monthly summary list over AFPAI12. The return type is undeclared, so it comes back as Object
    ''' even though a List(Of RelatorioFolhaPagamento) is built. Failures return Nothing.
    ''' </summary>
    Public Function VerificaTodosFuncionario_Resumida(ByVal sqlano As String, ByVal Sql As String)
        Try
            ' Only three values are bound. sqlano and Sql are joined in as text, so they must name
            ' A12, A7 or A9 columns, and Sql may be empty.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A12.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.ENDERECO, " &
                                                            "A9.BAIRRO, " &
                                                            "A9.CIDADE, " &
                                                            "A9.UF, " &
                                                            "A9.CEP, " &
                                                            "A9.EXT_CEP, " &
                                                            "A9.DDD, " &
                                                            "A9.TELEFONE, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO AS DataDemissao, " &
                                                            "A12.ANO, " &
                                                            "A12.MES " &
                                                            "FROM AFPAI12 A12 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A12.CODEMP AND " &
                                                            "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                            "A7.ANO = A12.ANO AND " &
                                                            "A7.MES = A12.MES AND " &
                                                            "A7.CHAPA = A12.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A12.CODEMP = @Empresa AND " &
                                                            "A12.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A12.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' The list holds one row per employee and period.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Monthly summary list with A12.CODVENDES as Item, giving one row per employee, period and
    ''' item. Its return type is undeclared, as in VerificaTodosFuncionario_Resumida.
    ''' </summary>
    Public Function VerificaTodosFuncionario_Resumida_Item(ByVal sqlano As String, ByVal Sql As String)
        Try
            ' Same joins as the non-item summary list; only the Item column is added.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT " &
                                                            "A12.CHAPA AS Codigo, " &
                                                            "A9.DIGITO, " &
                                                            "A9.NOME, " &
                                                            "A9.ENDERECO, " &
                                                            "A9.BAIRRO, " &
                                                            "A9.CIDADE, " &
                                                            "A9.UF, " &
                                                            "A9.CEP, " &
                                                            "A9.EXT_CEP, " &
                                                            "A9.DDD, " &
                                                            "A9.TELEFONE, " &
                                                            "A7.SECAO, " &
                                                            "A7.CGFUNCAO, " &
                                                            "A7.FUNCDESCR, " &
                                                            "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                            "A7.ATIVID, " &
                                                            "A7.DTDEMISSAO AS DataDemissao, " &
                                                            "A12.ANO, " &
                                                            "A12.MES, " &
                                                            "A12.CODVENDES AS Item " &
                                                            "FROM AFPAI12 A12 " &
                                                            "INNER JOIN AFPAI07 A7 ON " &
                                                            "A7.CODEMP = A12.CODEMP AND " &
                                                            "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                            "A7.ANO = A12.ANO AND " &
                                                            "A7.MES = A12.MES AND " &
                                                            "A7.CHAPA = A12.CHAPA " &
                                                            "INNER JOIN AFPAI09 A9 ON " &
                                                            "A9.CODEMP = A7.CODEMP AND " &
                                                            "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                            "A9.CHAPA = A7.CHAPA " &
                                                            "WHERE " &
                                                            "A12.CODEMP = @Empresa AND " &
                                                            "A12.CODFIRMA = @Firma AND " &
                                                            sqlano & " AND A12.MOVTO = @Movimento " &
                                                            Sql,
                                                            New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento}).ToList()
            ' Rows per employee equal the number of distinct item codes.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Summary record of one employee for one period from AFPAI12, with every filter bound as a
    ''' parameter. Unlike the summary list queries it does not select A7.SECAO.
    ''' </summary>
    Public Function VerificaFuncionario_Resumida(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' The result is empty when the employee has no AFPAI12 row in the period. DISTINCT
            ' folds the employee's item rows into one.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.ENDERECO, " &
                                                           "A9.BAIRRO, " &
                                                           "A9.CIDADE, " &
                                                           "A9.UF, " &
                                                           "A9.CEP, " &
                                                           "A9.EXT_CEP, " &
                                                           "A9.DDD, " &
                                                           "A9.TELEFONE, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO AS DataDemissao, " &
                                                           "A12.ANO, " &
                                                           "A12.MES " &
                                                           "FROM AFPAI12 A12 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A12.CODEMP AND " &
                                                           "A7.CODFIRMA = A12.CODFIRMA AND " &
                                                           "A7.ANO = A12.ANO AND " &
                                                           "A7.MES = A12.MES AND " &
                                                           "A7.CHAPA = A12.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A12.CODEMP = @Empresa AND " &
                                                           "A12.CODFIRMA = @Firma AND " &
                                                           "A12.MOVTO = @Movimento AND " &
                                                           "A12.CHAPA = @Codigo AND " &
                                                           "A12.ANO = @Ano AND " &
                                                           "A12.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Usually a single row.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Single-employee summary from AFPAI16, with the same columns as VerificaFuncionario_Resumida.
    ''' </summary>
    Public Function VerificaFuncionario13_Resumida(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' Codigo, Ano and Mes filter A16; the AFPAI07 join reuses the A16 period.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.ENDERECO, " &
                                                           "A9.BAIRRO, " &
                                                           "A9.CIDADE, " &
                                                           "A9.UF, " &
                                                           "A9.CEP, " &
                                                           "A9.EXT_CEP, " &
                                                           "A9.DDD, " &
                                                           "A9.TELEFONE, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO AS DataDemissao, " &
                                                           "A16.ANO, " &
                                                           "A16.MES " &
                                                           "FROM AFPAI16 A16 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A16.CODEMP AND " &
                                                           "A7.CODFIRMA = A16.CODFIRMA AND " &
                                                           "A7.ANO = A16.ANO AND " &
                                                           "A7.MES = A16.MES AND " &
                                                           "A7.CHAPA = A16.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A16.CODEMP = @Empresa AND " &
                                                           "A16.CODFIRMA = @Firma AND " &
                                                           "A16.MOVTO = @Movimento AND " &
                                                           "A16.CHAPA = @Codigo AND " &
                                                           "A16.ANO = @Ano AND " &
                                                           "A16.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Empty list when no AFPAI16 row matches.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Single-employee summary from AFPAI20, with the same columns as VerificaFuncionario_Resumida.
    ''' </summary>
    Public Function VerificaFuncionarioREC_Resumida(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of RelatorioFolhaPagamento)
        Try
            ' Codigo, Ano and Mes filter A20; the AFPAI07 join reuses the A20 period.
            Dim list As List(Of RelatorioFolhaPagamento) = banco.Query(Of RelatorioFolhaPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, " &
                                                           "A9.DIGITO, " &
                                                           "A9.NOME, " &
                                                           "A9.ENDERECO, " &
                                                           "A9.BAIRRO, " &
                                                           "A9.CIDADE, " &
                                                           "A9.UF, " &
                                                           "A9.CEP, " &
                                                           "A9.EXT_CEP, " &
                                                           "A9.DDD, " &
                                                           "A9.TELEFONE, " &
                                                           "A7.CGFUNCAO, " &
                                                           "A7.FUNCDESCR, " &
                                                           "ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, " &
                                                           "A7.ATIVID, " &
                                                           "A7.DTDEMISSAO AS DataDemissao, " &
                                                           "A20.ANO, " &
                                                           "A20.MES " &
                                                           "FROM AFPAI20 A20 " &
                                                           "INNER JOIN AFPAI07 A7 ON " &
                                                           "A7.CODEMP = A20.CODEMP AND " &
                                                           "A7.CODFIRMA = A20.CODFIRMA AND " &
                                                           "A7.ANO = A20.ANO AND " &
                                                           "A7.MES = A20.MES AND " &
                                                           "A7.CHAPA = A20.CHAPA " &
                                                           "INNER JOIN AFPAI09 A9 ON " &
                                                           "A9.CODEMP = A7.CODEMP AND " &
                                                           "A9.CODFIRMA = A7.CODFIRMA AND " &
                                                           "A9.CHAPA = A7.CHAPA " &
                                                           "WHERE " &
                                                           "A20.CODEMP = @Empresa AND " &
                                                           "A20.CODFIRMA = @Firma AND " &
                                                           "A20.MOVTO = @Movimento AND " &
                                                           "A20.CHAPA = @Codigo AND " &
                                                           "A20.ANO = @Ano AND " &
                                                           "A20.MES = @Mes ",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Codigo, Ano, Mes}).ToList()
            ' Empty list when no AFPAI20 row matches.
            Return list
        Catch ex As Exception
            ' Nothing on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums VALVENDES over the employee's AFPAI12 rows for the period whose item code is below 500.
    ''' ValorSalarioLiquido sums the codes from 500 up, so the two ranges split every row between
    ''' them. Example: rows with codes 1, 17 and 600 worth 100, 20 and 30 give 120 here and 30 from
    ''' ValorSalarioLiquido. Failures are rethrown.
    ''' </summary>
    Public Function ValorSalarioBruto(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' SUM over no matching rows gives NULL. Reading it as Decimal? and calling
            ' GetValueOrDefault turns that into 0, so an employee without items gets 0 instead of
            ' an error. An aggregate always returns one row, so FirstOrDefault always finds a
            ' value.
            Dim valor As Decimal = banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI12 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault().GetValueOrDefault()
            ' The sum is returned unrounded.
            Return valor
        Catch ex As Exception
            ' Rethrown, unlike the single-item value methods that return Nothing.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns the VALVENDES of the employee's AFPAI12 row with item code 17 for the period. The
    ''' value is read directly, not summed. If several rows carry code 17, only the first one
    ''' returned counts, and with no row FirstOrDefault gives 0. Any failure returns Nothing, which
    ''' is 0 for Decimal, so a failure and a missing item look the same to the caller.
    ''' </summary>
    Public Function ValorItemInsalubridade(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' The CODVENDES < 500 condition repeats the range used by ValorSalarioBruto. With the
            ' code fixed at 17 it removes nothing, but a code of 500 or more put in its place
            ' would match no row.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT VALVENDES FROM AFPAI12 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES  = 17 AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            ' Zero when the item is absent.
            Return valor
        Catch ex As Exception
            ' Returning Nothing from a Decimal function yields 0.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _DEC form reading AFPAI16. It uses the same single-row read of code 17 and gives 0 when the
    ''' item is absent or the query fails.
    ''' </summary>
    Public Function ValorItemInsalubridade_DEC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same filters as the AFPAI12 form, applied to AFPAI16.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT VALVENDES FROM AFPAI16 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES  = 17 AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC form reading AFPAI20, with the same rules as ValorItemInsalubridade.
    ''' </summary>
    Public Function ValorItemInsalubridade_REC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same single-row read of code 17 from AFPAI20.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT VALVENDES FROM AFPAI20 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES  = 17 AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums VALVENDES of item codes 2 and 3 for the employee in AFPAI12. Example: rows of 50 and 25
    ''' give 75. The type argument is plain Decimal, unlike the Decimal? used by ValorSalarioBruto.
    ''' Any exception, including one raised while mapping the result, ends in the Catch, which
    ''' returns Nothing, that is 0.
    ''' </summary>
    Public Function ValorItemVantagemFixa(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' The range condition keeps both fixed codes, since both are below 500.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM(VALVENDES) FROM AFPAI12 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES IN (2, 3) AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            ' The sum for codes 2 and 3.
            Return valor
        Catch ex As Exception
            ' Nothing, which is 0 for Decimal.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC form over AFPAI20 for codes 2 and 3, with the same zero-on-failure rule.
    ''' </summary>
    Public Function ValorItemVantagemFixa_REC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same filters as ValorItemVantagemFixa on AFPAI20.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM(VALVENDES) FROM AFPAI20 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES IN (2, 3) AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _DEC form over AFPAI16 for codes 2 and 3.
    ''' </summary>
    Public Function ValorItemVantagemFixa_DEC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same filters as ValorItemVantagemFixa on AFPAI16.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM(VALVENDES) FROM AFPAI16 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES IN (2, 3) AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums codes 10 and 39 for the employee in AFPAI12, with the same zero-on-failure behaviour as
    ''' ValorItemVantagemFixa. Example: rows worth 40 and 60 give 100.
    ''' </summary>
    Public Function ValorItemVantagemVariavel(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Both codes are below 500, so the range condition excludes neither.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM(VALVENDES) FROM AFPAI12 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES IN (10, 39) AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC form over AFPAI20 for codes 10 and 39.
    ''' </summary>
    Public Function ValorItemVantagemVariavel_REC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same code pair and filters, applied to AFPAI20.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM(VALVENDES) FROM AFPAI20 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES IN (10, 39) AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _DEC form over AFPAI16 for codes 10 and 39.
    ''' </summary>
    Public Function ValorItemVantagemVariavel_DEC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same code pair and filters, applied to AFPAI16.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM(VALVENDES) FROM AFPAI16 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES IN (10, 39) AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the single VALVENDES of item code 64 in AFPAI12. As with code 17, no row gives 0,
    ''' several rows keep only the first one returned, and a failure returns 0.
    ''' </summary>
    Public Function ValorItemAdicionalNoturno(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' A direct read, not a SUM, so repeated code-64 rows are not added together.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT VALVENDES FROM AFPAI12 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES  = 64 AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _DEC form reading code 64 from AFPAI16.
    ''' </summary>
    Public Function ValorItemAdicionalNoturno_DEC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same single-row read of code 64.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT VALVENDES FROM AFPAI16 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES  = 64 AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC form reading code 64 from AFPAI20.
    ''' </summary>
    Public Function ValorItemAdicionalNoturno_REC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same single-row read of code 64.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT VALVENDES FROM AFPAI20 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES  = 64 AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the VALORES row for the employee and period, with VALOR_PATRO and VALOR_FUNC mapped
    ''' to ValorPatronal and ValorFuncional. Nothing comes back both when no row exists and when the
    ''' query fails, so callers must check before reading either value. With several matching rows,
    ''' only the first one returned is used.
    ''' </summary>
    Public Function ValorPatronalFuncional(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Valores
        Try
            ' Dapper maps by column name, so the aliases ValorPatronal and ValorFuncional are the
            ' names the Valores properties are matched against.
            Dim valor As Valores = banco.Query(Of Valores)("SELECT V.VALOR_PATRO AS ValorPatronal, V.VALOR_FUNC AS ValorFuncional " &
                                                           "FROM VALORES V " &
                                                           "WHERE V.CODEMP = @Empresa AND " &
                                                           "V.CODFIRMA = @Firma AND " &
                                                           "V.ANO = @Ano AND " &
                                                           "V.MES = @Mes AND " &
                                                           "V.MOVTO = @Movimento AND " &
                                                           "V.CHAPA = @Codigo",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            ' Nothing when no row matched.
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _DEC form reading VALORES_13 with the same filters and the same Nothing-on-missing rule.
    ''' </summary>
    Public Function ValorPatronalFuncional_DEC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Valores
        Try
            ' Same aliases as the VALORES query, so the same Valores properties are filled.
            Dim valor As Valores = banco.Query(Of Valores)("SELECT V.VALOR_PATRO AS ValorPatronal, V.VALOR_FUNC AS ValorFuncional " &
                                                           "FROM VALORES_13 V " &
                                                           "WHERE V.CODEMP = @Empresa AND " &
                                                           "V.CODFIRMA = @Firma AND " &
                                                           "V.ANO = @Ano AND " &
                                                           "V.MES = @Mes AND " &
                                                           "V.MOVTO = @Movimento AND " &
                                                           "V.CHAPA = @Codigo",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' _REC form. It queries VALORES, the same table with the same filters as
    ''' ValorPatronalFuncional, so both return the same row for the same arguments.
    ''' </summary>
    Public Function ValorPatronalFuncional_REC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Valores
        Try
            ' Identical statement to ValorPatronalFuncional.
            Dim valor As Valores = banco.Query(Of Valores)("SELECT V.VALOR_PATRO AS ValorPatronal, V.VALOR_FUNC AS ValorFuncional " &
                                                           "FROM VALORES V " &
                                                           "WHERE V.CODEMP = @Empresa AND " &
                                                           "V.CODFIRMA = @Firma AND " &
                                                           "V.ANO = @Ano AND " &
                                                           "V.MES = @Mes AND " &
                                                           "V.MOVTO = @Movimento AND " &
                                                           "V.CHAPA = @Codigo",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault()
            Return valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gross sum from AFPAI16 over codes below 500. A NULL sum becomes 0 through Decimal? and
    ''' GetValueOrDefault. Failures are rethrown.
    ''' </summary>
    Public Function ValorSalarioBruto_DEC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Same range split as ValorSalarioBruto: code 500 and above belongs to
            ' ValorSalarioLiquido_DEC.
            Dim valor As Decimal = banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI16 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault().GetValueOrDefault()
            Return valor
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Gross sum from AFPAI20 over codes below 500, with the same NULL-to-0 handling. Failures are
    ''' rethrown.
    ''' </summary>
    Public Function ValorSalarioBruto_REC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Pairs with ValorSalarioLiquido_REC, which covers the remaining codes.
            Dim valor As Decimal = banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI20 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES < 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault().GetValueOrDefault()
            Return valor
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 values for codes 500 and above, the complement of the
    ''' ValorSalarioBruto range. It returns 0 when there are none, and failures are rethrown.
    ''' </summary>
    Public Function ValorSalarioLiquido(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Code 500 itself is counted here and not in ValorSalarioBruto, which uses < 500.
            Dim valor As Decimal = banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI12 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES >= 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault().GetValueOrDefault()
            Return valor
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 form of ValorSalarioLiquido: codes 500 and above, 0 when none match, failures
    ''' rethrown.
    ''' </summary>
    Public Function ValorSalarioLiquido_DEC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Complement of the ValorSalarioBruto_DEC range.
            Dim valor As Decimal = banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI16 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES >= 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault().GetValueOrDefault()
            Return valor
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' AFPAI20 form of ValorSalarioLiquido: codes 500 and above, 0 when none match, failures
    ''' rethrown.
    ''' </summary>
    Public Function ValorSalarioLiquido_REC(ByVal Codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Decimal
        Try
            ' Complement of the ValorSalarioBruto_REC range.
            Dim valor As Decimal = banco.Query(Of Decimal?)("SELECT SUM(VALVENDES) FROM AFPAI20 " &
                                                           "WHERE CODEMP = @Empresa AND " &
                                                           "CODFIRMA = @Firma and movto = @Movimento AND " &
                                                           "ANO = @Ano AND " &
                                                           "MES= @Mes AND " &
                                                           "CHAPA = @Codigo AND " &
                                                           "CODVENDES >= 500",
                                                           New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, Ano, Mes, Codigo}).FirstOrDefault().GetValueOrDefault()
            Return valor
        Catch ex As Exception
            Throw
        End Try
    End Function
End Class

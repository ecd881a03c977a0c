' Reads, inserts, renumbers and deletes per-employee rows in a SQL Server database through Dapper
' on the connection banco. Rows are keyed by CHAPA within CODEMP and CODFIRMA, and most also by
' ANO and MES. Query methods return Dapper-mapped lists, or Nothing when the query throws, so
' callers must tell Nothing apart from an empty list, which means the query ran and matched no
' rows. The _13 and _REC method pairs read the same shape from AFPAI16 and AFPAI20 respectively,
' each joined to AFPAI07 for per-period data and AFPAI09 for personal data. Company, firm,
' movement, year and month mostly come from the shared values empresa, firma, movimento, Ano and
' mes, not from arguments, so those must hold the intended period before any call.
Imports Dapper

''' <summary>
''' Every method opens its own statement on banco and keeps no state between calls, so the only
''' order that matters is the one callers choose. Most UPDATE* methods rewrite CHAPA from codigo to
''' codigoNovo in one table, and several have a Verifica* partner that counts that table's rows for
''' the old number first. Failures are mostly caught and turned into Nothing, 0 or False.
''' </summary>
Public Class ManutencaoPelvivoBusiness
    Inherits Connection

#Region "VerificaTodosFuncionario"

    ''' <summary>
    ''' Verifica Todos os Funcionários
    ''' </summary>
    Public Function VerificaTodosFuncionario_13(sqlano As String, Sql As String) As List(Of ManutencaoPelvivo)
        ' Any exception from building, sending or mapping the query lands in the Catch below, so a
        ' caller sees Nothing instead of an error.
        Try
            ' sqlano is pasted after "AND " as raw SQL, so it must be a complete condition, and
            ' Sql is appended after the MOVTO filter, so it must begin with a connective such as
            ' AND or with ORDER BY. Both may only use the aliases A16, A7 and A9. DISTINCT is
            ' needed because AFPAI16 holds one row per item code for each CHAPA and period, while
            ' every selected column is per employee. The result is one row per employee and
            ' period, as long as the joined AFPAI07 and AFPAI09 columns agree. A TIPMOVTO outside
            ' 1 to 30, or NULL, gives a NULL TipoMovimento, and a NULL LocalTrabalho comes back as
            ' 0.
            Dim lista As List(Of ManutencaoPelvivo) = banco.Query(Of ManutencaoPelvivo)("SELECT DISTINCT " &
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
                                                                             "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP " &
                                                                                                 "AND A7.CODFIRMA = A16.CODFIRMA " &
                                                                                                 "AND A7.ANO = A16.ANO " &
                                                                                                 "AND A7.MES = A16.MES " &
                                                                                                 "AND A7.CHAPA = A16.CHAPA " &
                                                                             "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP " &
                                                                                                 "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                                                                 "AND A9.CHAPA = A7.CHAPA " &
                                                                             "WHERE A16.CODEMP = @Empresa " &
                                                                               "AND A16.CODFIRMA = @Firma " &
                                                                               "AND " & sqlano & " " &
                                                                               "AND A16.MOVTO = @Movimento " + Sql, New With {.Empresa = empresa, .Firma = firma, .Movimento = movimento}).ToList
            ' The list is fully built by ToList before it is returned, so the reader and command
            ' are finished by this point.
            Return lista
        Catch ex As Exception
            ' Nothing here means failure, while an empty list means no employee matched the
            ' filters.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same shape as VerificaTodosFuncionario_13 but driven by AFPAI20. Both map onto
    ''' ManutencaoPelvivo, so the two column lists must stay in step.
    ''' </summary>
    Public Function VerificaTodosFuncionario_REC(sqlano As String, Sql As String) As List(Of ManutencaoPelvivo)
        ' Errors in the query or in mapping its rows are turned into a Nothing result by the Catch
        ' below.
        Try
            ' The sqlano and Sql fragments are inserted exactly as in the _13 form but must refer
            ' to the alias A20, not A16. A fragment written for one method therefore fails in the
            ' other, and the Catch then turns that failure into Nothing. The AFPAI09 join matches
            ' only company, firm and CHAPA, so personal data does not depend on the period.
            Dim lista As List(Of ManutencaoPelvivo) = banco.Query(Of ManutencaoPelvivo)("SELECT DISTINCT " &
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
                                                                             "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP " &
                                                                                                 "AND A7.CODFIRMA = A20.CODFIRMA " &
                                                                                                 "AND A7.ANO = A20.ANO " &
                                                                                                 "AND A7.MES = A20.MES " &
                                                                                                 "AND A7.CHAPA = A20.CHAPA " &
                                                                             "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP " &
                                                                                                 "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                                                                 "AND A9.CHAPA = A7.CHAPA " &
                                                                             "WHERE A20.CODEMP = @Empresa " &
                                                                               "AND A20.CODFIRMA = @Firma " &
                                                                               "AND " & sqlano & " " &
                                                                               "AND A20.MOVTO = @Movimento " + Sql, New With {.Empresa = empresa, .Firma = firma, .Movimento = movimento}).ToList
            ' ToList has already read every row, so the returned list does not depend on the open
            ' query.
            Return lista
        Catch ex As Exception
            ' A Nothing return tells the caller that the statement failed, as distinct from an
            ' empty result.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' With no As clause the return type is Object, and at run time it holds either a List(Of
    ''' ManutencaoPelvivo) or Nothing.
    ''' </summary>
    Public Function VerificaTodosFuncionario(sqlano As String, Sql As String)
        ' Any exception is swallowed and reported as a Nothing result.
        Try
            ' Reads only employee-level columns from AFPAI07 joined to AFPAI09, using company,
            ' firm, dismissal date, year and month values written straight into the query text.
            ' Rows whose PensaoJudicial is 'S' are left out, and a NULL PensaoJudicial counts as
            ' not 'S'. The ORDER BY gives ascending CHAPA order, so callers can walk the list in
            ' number order.
            Dim lista As List(Of ManutencaoPelvivo) = banco.Query(Of ManutencaoPelvivo)("SELECT DISTINCT " &
                                                                                 "A7.CHAPA AS Codigo, " &
                                                                                 "A9.DIGITO, " &
                                                                                 "A9.NOME, " &
                                                                                 "A7.ATIVID, " &
                                                                                 "A7.DTAADMISSAO AS DataAdmissao, " &
                                                                                 "A7.DTDEMISSAO, " &
                                                                                 "A9.CPF, " &
                                                                                 "A9.DTNASC AS DataNascimento, " &
                                                                                 "A7.ANO, " &
                                                                                 "A7.MES " &
                                                                             "FROM AFPAI07 A7 " &
                                                                             "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP " &
                                                                                                 "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                                                                 "AND A9.CHAPA = A7.CHAPA " &
                                                                             "WHERE A7.CODEMP = 96 " &
                                                                               "AND A7.CODFIRMA = 1 " &
                                                                               "AND A7.DTDEMISSAO = '2024-01-01 00:00:00.000' " &
                                                                               "AND A7.ANO = 2024 " &
                                                                               "AND A7.MES = 1 " &
                                                                               "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial <> 'S') ORDER BY A7.CHAPA").ToList
            ' The caller receives the list typed as Object and has to cast it to List(Of
            ' ManutencaoPelvivo) before using it.
            Return lista
        Catch ex As Exception
            ' Failure yields Nothing, which the caller must check before casting.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Fetches one employee's row from AFPAI16 for an exact CHAPA, year and month, within the
    ''' shared empresa, firma and movimento. The result also carries PensaoJudicial so the caller
    ''' can test it itself.
    ''' </summary>
    Public Function VerificaFuncionario_13(Codigo As String, Ano As Integer, Mes As Integer) As List(Of ManutencaoPelvivo)
        ' Exceptions are caught and returned as Nothing.
        Try
            ' Codigo, Ano and Mes are sent as Dapper parameters rather than pasted into the text.
            ' DISTINCT folds the per-item AFPAI16 rows into one row, so the list normally holds
            ' zero or one entries. It holds more only if the joined AFPAI07 or AFPAI09 columns
            ' differ between rows for the same key.
            Dim lista As List(Of ManutencaoPelvivo) = banco.Query(Of ManutencaoPelvivo)("SELECT DISTINCT " &
                                                                                 "A16.CHAPA AS Codigo, " &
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
                                                                             "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP " &
                                                                                                 "AND A7.CODFIRMA = A16.CODFIRMA " &
                                                                                                 "AND A7.ANO = A16.ANO " &
                                                                                                 "AND A7.MES = A16.MES " &
                                                                                                 "AND A7.CHAPA = A16.CHAPA " &
                                                                             "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP " &
                                                                                                 "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                                                                 "AND A9.CHAPA = A7.CHAPA " &
                                                                             "WHERE A16.CODEMP = @Empresa " &
                                                                               "AND A16.CODFIRMA = @Firma " &
                                                                               "AND A16.MOVTO = @Movimento " &
                                                                               "AND A16.CHAPA = @Codigo " &
                                                                               "AND A16.ANO = @Ano " &
                                                                               "AND A16.MES = @Mes ", New With {.Empresa = empresa, .Firma = firma, .Movimento = movimento, .Codigo = Codigo, .Ano = Ano, .Mes = Mes}).ToList
            ' An empty list means this CHAPA has no AFPAI16 rows for that year, month and
            ' movement.
            Return lista
        Catch ex As Exception
            ' Nothing signals a failed query, not an absent employee.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' This is the AFPAI20 counterpart of VerificaFuncionario_13 and has the same parameters,
    ''' filters and column list, so the two must change together.
    ''' </summary>
    Public Function VerificaFuncionario_REC(Codigo As String, Ano As Integer, Mes As Integer) As List(Of ManutencaoPelvivo)
        ' Exceptions become a Nothing result.
        Try
            ' Only the driving table and its alias differ from the _13 query. AFPAI07 is matched
            ' on the same year and month as the AFPAI20 row, while AFPAI09 is matched on the
            ' number alone.
            Dim lista As List(Of ManutencaoPelvivo) = banco.Query(Of ManutencaoPelvivo)("SELECT DISTINCT " &
                                                                                 "A20.CHAPA AS Codigo, " &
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
                                                                             "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP " &
                                                                                                 "AND A7.CODFIRMA = A20.CODFIRMA " &
                                                                                                 "AND A7.ANO = A20.ANO " &
                                                                                                 "AND A7.MES = A20.MES " &
                                                                                                 "AND A7.CHAPA = A20.CHAPA " &
                                                                             "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP " &
                                                                                                 "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                                                                 "AND A9.CHAPA = A7.CHAPA " &
                                                                             "WHERE A20.CODEMP = @Empresa " &
                                                                               "AND A20.CODFIRMA = @Firma " &
                                                                               "AND A20.MOVTO = @Movimento " &
                                                                               "AND A20.CHAPA = @Codigo " &
                                                                               "AND A20.ANO = @Ano " &
                                                                               "AND A20.MES = @Mes ", New With {.Empresa = empresa, .Firma = firma, .Movimento = movimento, .Codigo = Codigo, .Ano = Ano, .Mes = Mes}).ToList
            ' The list is zero or one rows in the usual case, because DISTINCT collapses the item
            ' rows.
            Return lista
        Catch ex As Exception
            ' Nothing means the query failed.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Looks up one CHAPA in AFPAI07 under the same rules as VerificaTodosFuncionario. Year and
    ''' month come from [Shared].Ano and [Shared].Mes, and company and firm come from empresa and
    ''' firma.
    ''' </summary>
    Public Function VerificaFuncionario(Codigo As String, Ano As Integer, Mes As Integer) As List(Of ManutencaoPelvivo)
        Try
            ' Only Codigo is a Dapper parameter, while empresa, firma and the shared year and
            ' month are turned into text and concatenated. Rows with PensaoJudicial equal to 'S'
            ' are excluded, so such an employee comes back as an empty list, not as Nothing.
            Dim lista As List(Of ManutencaoPelvivo) = banco.Query(Of ManutencaoPelvivo)("SELECT DISTINCT " &
                                                                                 "A7.CHAPA AS Codigo, " &
                                                                                 "A9.DIGITO, " &
                                                                                 "A9.NOME, " &
                                                                                 "A7.ATIVID, " &
                                                                                 "A7.DTAADMISSAO AS DataAdmissao, " &
                                                                                 "A7.DTDEMISSAO, " &
                                                                                 "A9.CPF, " &
                                                                                 "A9.DTNASC AS DataNascimento, " &
                                                                                 "A7.ANO, " &
                                                                                 "A7.MES " &
                                                                             "FROM AFPAI07 A7 " &
                                                                             "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP " &
                                                                                                 "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                                                                 "AND A9.CHAPA = A7.CHAPA " &
                                                                             "WHERE A7.CODEMP = " & empresa & " " &
                                                                               "AND A7.CODFIRMA = " & firma & " " &
                                                                               "AND A7.DTDEMISSAO = '2024-01-01 00:00:00.000' " &
                                                                               "AND A7.ANO = " & [Shared].Ano & " " &
                                                                               "AND A7.MES = " & [Shared].Mes & " " &
                                                                               "AND A7.CHAPA = @Codigo " &
                                                                               "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial <> 'S')", New With {.Codigo = Codigo}).ToList
            ' An empty list means no row matched both the fixed dismissal date in the query and
            ' the PensaoJudicial rule.
            Return lista
        Catch ex As Exception
            ' Nothing is returned only when the statement throws.
            Return Nothing
        End Try
    End Function

#End Region


#Region "VerificaItemCalculo"
    ''' <summary>
    ''' Returns the item rows of one CHAPA from AFPAI16 for the given year and month, within the
    ''' shared empresa, firma and movimento. With no As clause the result is typed Object.
    ''' </summary>
    Public Function VerificaItemCalculo_13(codigo As String, Ano As Integer, Mes As Integer, contarTodos As List(Of ManutencaoPelvivo), filtroItem As Boolean)
        ' Exceptions are caught and returned as Nothing.
        Try
            Dim lista As List(Of ConsultaCalculo)
            ' The INNER JOIN to AFPAI03 both supplies the item description (desres) and acts as a
            ' filter. An AFPAI16 item with no AFPAI03 row for the same company, firm, year, month
            ' and CODVENDES is dropped from the result. Rows come back ordered by CODVENDES.
            lista = banco.Query(Of ConsultaCalculo)("SELECT A16.CHAPA AS CODIGO, " &
                                                        "A16.CODVENDES AS Item, " &
                                                        "A3.desres AS Descricao, " &
                                                        "A16.HVENDES AS Horas, " &
                                                        "A16.VALVENDES AS Valor, " &
                                                        "A16.ANO, " &
                                                        "A16.MES, " &
                                                        "A3.CODTAB " &
                                                    "FROM AFPAI16 A16 " &
                                                    "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP " &
                                                                         "AND A3.CODFIRMA = A16.CODFIRMA " &
                                                                         "AND A3.ANO = A16.ANO " &
                                                                         "AND A3.MES = A16.MES " &
                                                                         "AND A3.CODVENDES = A16.CODVENDES " &
                                                    "WHERE A16.CODEMP = @Empresa " &
                                                      "AND A16.CODFIRMA = @Firma " &
                                                      "AND A16.ANO = @Ano " &
                                                      "AND A16.MES = @Mes " &
                                                      "AND A16.CHAPA = @Codigo " &
                                                      "AND A16.MOVTO = @Movimento " &
                                                    "ORDER BY A16.CODVENDES ", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = Mes, .Movimento = movimento, .Codigo = codigo}).ToList
            ' The caller receives a List(Of ConsultaCalculo) typed as Object and must cast it.
            Return lista
        Catch ex As Exception
            ' Nothing means the query failed; an empty list means the employee has no described
            ' items in that period.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the VALORES rows of one CHAPA for the shared empresa, firma, Ano and mes. Every
    ''' movement is included, because the query has no MOVTO filter.
    ''' </summary>
    Public Function VerificaValores(codigo As Integer) As List(Of Valores)
        Try
            Dim lista As List(Of Valores)
            ' Each column is aliased to the matching Valores property name, and Dapper maps by
            ' name, so renaming an alias breaks the mapping of that field silently. The WHERE
            ' values are concatenated as text; codigo is an Integer, so it always formats as a
            ' plain number.
            lista = banco.Query(Of Valores)("SELECT CHAPA AS Codigo, " &
                                            "DIGITO, " &
                                            "SECAO, " &
                                            "VINCRAIS AS VinculoRAIS, " &
                                            "BASEFGTS AS BaseFGTS, " &
                                            "FGTS, " &
                                            "BASEPREV AS BasePrevidencia, " &
                                            "VALOR_PATRO AS ValorPatronal, " &
                                            "VALOR_FUNC AS ValorFuncional, " &
                                            "VALOR_TXADM AS ValorTaxaAdministrativa, " &
                                            "TIPOPREV AS TipoPrevidencia, " &
                                            "BASEPREV13 AS BasePrevidencia13, " &
                                            "VALOR_PATRO13 AS ValorPatronal13, " &
                                            "VALOR_FUNC13 AS ValorFuncional13, " &
                                            "VALOR_TXADM13 AS ValorTaxaAdministrativa13, " &
                                            "MOVTO, " &
                                            "DEDUCAO, " &
                                            "DEDUCAO_13, " &
                                            "TaxaAtuarial, " &
                                            "TaxaAtuarial13, " &
                                            "Rescisao, " &
                                            "BasePrevFunc AS BasePrevidenciaFunc, " &
                                            "BasePrev13Func AS BasePrevidenciaFunc13, " &
                                            "vrSalFam, " &
                                            "vrSalMat, " &
                                            "BaseIR " &
                                       "FROM VALORES " &
                                       "WHERE CODEMP = " & empresa & " " &
                                       "AND CODFIRMA = " & firma & " " &
                                       "AND ANO = " & Ano & " " &
                                       "AND MES = " & mes & " " &
                                       "AND CHAPA = " & codigo & "").ToList

            ' There can be more than one row per employee, for instance one per MOVTO or Rescisao
            ' value.
            Return lista
        Catch ex As Exception
            ' Exceptions are reported as Nothing.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns one employee's AFPAI20 items for the period. When filtroItem is True, only the item
    ''' codes listed for that employee in contarTodos are kept. filtroItem defaults to False, which
    ''' reads every item.
    ''' </summary>
    Public Function VerificaItemCalculo_REC(codigo As String, Ano As Integer, Mes As Integer, contarTodos As List(Of ManutencaoPelvivo), Optional filtroItem As Boolean = False)

        ' Exceptions from either branch end in the single Catch below and give Nothing.
        Try
            ' The two branches share the select list, joins and filters and differ only in the
            ' extra CODVENDES IN clause.
            If filtroItem Then
                ' The text ends in an open "IN (" that the loop below fills with item codes.
                Dim sql As String = "SELECT A20.CHAPA AS CODIGO, " &
                                            "A20.CODVENDES AS Item, " &
                                            "A3.desres AS Descricao, " &
                                            "A20.HVENDES AS Horas, " &
                                            "A20.VALVENDES AS Valor, " &
                                            "A20.ANO, " &
                                            "A20.MES, " &
                                            "A3.CODTAB " &
                                        "FROM AFPAI20 AS A20 " &
                                        "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP " &
                                                             "AND A3.CODFIRMA = A20.CODFIRMA " &
                                                             "AND A3.ANO = A20.ANO " &
                                                             "AND A3.MES = A20.MES " &
                                                             "AND A3.CODVENDES = A20.CODVENDES " &
                                        "WHERE A20.CODEMP = @Empresa " &
                                          "AND A20.CODFIRMA = @Firma " &
                                          "AND A20.ANO = @Ano " &
                                          "AND A20.MES = @Mes " &
                                          "AND A20.CHAPA = @Codigo " &
                                          "AND A20.movto = @Movimento " &
                                          "AND A20.CODVENDES IN ("
                ' Keeps only the contarTodos entries whose Codigo equals this employee's code, so
                ' entries for other employees do not widen the filter.
                Dim newList = contarTodos.Where(Function(x) x.Codigo = codigo).ToList
                ' The Item values are appended as literal numbers, in list order. For three
                ' matching entries with Item 10, 25 and 40, the clause becomes "IN (10,25,40)".
                ' When newList is empty, the clause is "IN ()", which the server rejects, so the
                ' Catch returns Nothing.
                For contar As Integer = 0 To newList.Count - 1
                    ' The last element gets no trailing comma, so the list closes cleanly before
                    ' the ")".
                    If contar = newList.Count - 1 Then
                        sql += newList(contar).Item.ToString
                    Else
                        ' Every earlier element is followed by a comma separator.
                        sql += newList(contar).Item.ToString + ","
                    End If
                Next
                ' Closes the IN list and orders the rows by item code, like the unfiltered branch
                ' does.
                sql += ") ORDER BY A20.CODVENDES"
                Dim lista As List(Of ConsultaCalculo)
                ' Only the scalar filters go as Dapper parameters; the item codes are already part
                ' of the text.
                lista = banco.Query(Of ConsultaCalculo)(sql, New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = Mes, .Movimento = movimento, .Codigo = codigo}).ToList

                Return lista
            Else
                ' Without the item filter, every described AFPAI20 item of the employee for that
                ' period and movement is returned.
                Dim lista As List(Of ConsultaCalculo)
                ' As in the filtered branch, the INNER JOIN to AFPAI03 drops items that have no
                ' description row for the same year and month.
                lista = banco.Query(Of ConsultaCalculo)("SELECT A20.CHAPA AS CODIGO, " &
                                                        "A20.CODVENDES AS Item, " &
                                                        "A3.desres AS Descricao, " &
                                                        "A20.HVENDES AS Horas, " &
                                                        "A20.VALVENDES AS Valor, " &
                                                        "A20.ANO, " &
                                                        "A20.MES, " &
                                                        "A3.CODTAB " &
                                                    "FROM AFPAI20 A20 " &
                                                    "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP " &
                                                                         "AND A3.CODFIRMA = A20.CODFIRMA " &
                                                                         "AND A3.ANO = A20.ANO " &
                                                                         "AND A3.MES = A20.MES " &
                                                                         "AND A3.CODVENDES = A20.CODVENDES " &
                                                    "WHERE A20.CODEMP = @Empresa " &
                                                      "AND A20.CODFIRMA = @Firma " &
                                                      "AND A20.ANO = @Ano " &
                                                      "AND A20.MES = @Mes " &
                                                      "AND A20.CHAPA = @Codigo " &
                                                      "AND A20.MOVTO = @Movimento " &
                                                    "ORDER BY A20.CODVENDES", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = Mes, .Movimento = movimento, .Codigo = codigo}).ToList

                ' Rows come back ordered by CODVENDES, matching the filtered branch.
                Return lista
            End If

        Catch ex As Exception
            ' Nothing covers both a server error and the empty "IN ()" case from the filtered
            ' branch.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the income-tax item bases of one CHAPA for the shared empresa, firma, Ano and mes,
    ''' across every IdMovimento.
    ''' </summary>
    Public Function VerificaBasesItemIR(codigo As Integer) As List(Of BasesItemIR)
        Try
            Dim lista As List(Of BasesItemIR)
            ' Columns map by name onto BasesItemIR. DescontoSimp has no space after its comma,
            ' which the server still accepts because the comma alone separates the columns.
            lista = banco.Query(Of BasesItemIR)("SELECT Chapa AS Codigo, " &
                                                "IdMovimento, " &
                                                "CodVendes, " &
                                                "BaseIR, " &
                                                "Aliquota, " &
                                                "Deducao, " &
                                                "Desconto65, " &
                                                "ValorPrevidencia, " &
                                                "QtdDependente, " &
                                                "DedDep, " &
                                                "ValorIR, " &
                                                "Maquina, " &
                                                "Usuario, " &
                                                "DataHora, " &
                                                "DescontoSimp," &
                                                "DeducaoLei15270 " &
                                           "FROM BasesItemIR " &
                                           "WHERE CODEMP = " & empresa & " " &
                                           "AND CODFIRMA = " & firma & " " &
                                           "AND ANO = " & Ano & " " &
                                           "AND MES = " & mes & " " &
                                           "AND CHAPA = " & codigo & "").ToList


            ' There may be several rows, one for each IdMovimento and CodVendes combination stored
            ' for the employee.
            Return lista
        Catch ex As Exception
            ' Exceptions are returned as Nothing.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads one employee's AFPAI12 item rows with their INSS and IRRF bands, type and letter. With
    ''' no As clause the return type is Object.
    ''' </summary>
    Public Function VerificaItemCalculo(codigo As Integer, Ano As Integer, Mes As Integer)
        ' Any exception ends in a Nothing result.
        Try
            Dim lista As List(Of ConsultaCalculo)
            ' Year and month come from [Shared].Ano and [Shared].Mes, and movement from movimento,
            ' all concatenated as text. The INNER JOIN to AFPAI03 keeps only items that have a row
            ' there for the same period, even though no AFPAI03 column is selected. Rows are
            ' ordered by CODVENDES.
            lista = banco.Query(Of ConsultaCalculo)("SELECT A12.CHAPA AS CODIGO, " &
                                                        "A12.DIGITO, " &
                                                        "A12.CODVENDES AS Item, " &
                                                        "A12.HVENDES AS Horas, " &
                                                        "A12.VALVENDES AS Valor, " &
                                                        "A12.ANO, " &
                                                        "A12.MES, " &
                                                        "A12.MOVTO, " &
                                                        "A12.FXINSS AS FaixaINSS, " &
                                                        "A12.fxirrf AS FaixaIRRF, " &
                                                        "A12.TIPO, " &
                                                        "A12.LETRA, " &
                                                        "A12.CodTab " &
                                                    "FROM AFPAI12 A12 " &
                                                    "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP " &
                                                                         "AND A3.CODFIRMA = A12.CODFIRMA " &
                                                                         "AND A3.ANO = A12.ANO " &
                                                                         "AND A3.MES = A12.MES " &
                                                                         "AND A3.CODVENDES = A12.CODVENDES " &
                                                    "WHERE A12.CODEMP = " & empresa & " " &
                                                      "AND A12.CODFIRMA = " & firma & " " &
                                                      "AND A12.ANO = " & [Shared].Ano & " " &
                                                      "AND A12.MES = " & [Shared].Mes & " " &
                                                      "AND A12.CHAPA = " & codigo & "" &
                                                      "AND A12.MOVTO = " & movimento & " " &
                                                    "ORDER BY A12.CODVENDES").ToList

            ' The list is returned as Object, so the caller casts it to List(Of ConsultaCalculo).
            Return lista
        Catch ex As Exception
            ' Nothing means the query failed.
            Return Nothing
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Looks for an existing CHAPA with the given CPF in the shared year whose ATIVID is not 1, and
    ''' returns that number, or 0 when none is found or the query fails.
    ''' </summary>
    Public Function FuncionarioNovo(Mes As Integer, CPF As String) As Integer
        ' Both "no match" and "error" end up as 0, so callers cannot tell them apart.
        Try
            Dim lista As Integer
            ' TOP 1 with no ORDER BY leaves the choice to the server when the CPF has several
            ' qualifying rows, for example one for each month of the year. ATIVID is unqualified
            ' but exists in AFPAI07, because the same column is selected as A7.ATIVID elsewhere.
            ' It must stay unique across the joined tables or the server reports it as ambiguous.
            lista = banco.Query(Of Integer)("SELECT TOP 1 A7.CHAPA " &
                                                        "FROM AFPAI07 A7 " &
                                                        "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP " &
                                                                             "AND A9.CODFIRMA = A7.CODFIRMA " &
                                                                             "AND A9.CHAPA = A7.CHAPA " &
                                                        "WHERE A7.CODEMP = " & empresa & " " &
                                                          "AND A7.CODFIRMA = " & firma & " " &
                                                          "AND A7.ANO = " & Ano & " " &
                                                          "AND A9.CPF = @CPF " &
                                                          "AND ATIVID <> 1", New With {.CPF = CPF}).SingleOrDefault
            ' SingleOrDefault on a TOP 1 query sees zero or one value, so with no row it yields
            ' the Integer default of 0.
            Return lista
        Catch ex As Exception
            ' Failures return 0, the same value as "no employee found".
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Marks one CHAPA in AFPAI07 for the shared year and the given month. ATIVID is set to 1,
    ''' DTDEMISSAO to a fixed date and DiaDesligamentoTrabalhado to 1.
    ''' </summary>
    Public Function AlteraAtividade(funcionario As Integer, mes As Integer)
        Dim Sql As String
        ' Setting ATIVID = 1 takes the employee out of FuncionarioNovo's search, which only
        ' accepts ATIVID <> 1. The statement text is built by concatenation and covers exactly one
        ' CHAPA and month.
        Sql = "UPDATE AFPAI07 SET ATIVID = 1, DTDEMISSAO = '2024-01-01 00:00:00.000', DiaDesligamentoTrabalhado = 1 WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & funcionario & ""
        ' The update is sent through FuncionarioBusiness.UpdateString rather than banco, and its
        ' Boolean outcome stays in resultado.
        Dim resultado As Boolean = New FuncionarioBusiness().UpdateString(Sql)
    End Function


    ''' <summary>
    ''' Moves AFTAI10 rows of the shared year from codigo to codigoNovo, only for month 2.
    ''' </summary>
    Public Function UPDATEAFTAI10(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            ' The MES = 2 filter is written into the text, so rows for other months keep the old
            ' number. If codigoNovo already has rows under the same key, whether the update
            ' succeeds depends on the table's own keys.
            banco.Execute("UPDATE AFTAI10 SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = 2 AND CHAPA = " & codigo & "")

            ' True means the statement ran without an exception, even if it changed no rows.
            Return True
        Catch ex As Exception
            ' Any server error, such as a key conflict on codigoNovo, gives False.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same month-2 renumbering as UPDATEAFTAI10, applied to AFTWI10. True means only that no
    ''' exception was raised.
    ''' </summary>
    Public Function UPDATEAFTWI10(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            ' Only rows with the shared year, MES = 2 and the old CHAPA are changed.
            banco.Execute("UPDATE AFTWI10 SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = 2 AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same month-2 renumbering applied to MOVREC. True means the statement ran without an
    ''' exception.
    ''' </summary>
    Public Function UPDATEMOVREC(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            ' Other months of MOVREC are left under the old number.
            banco.Execute("UPDATE MOVREC SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = 2 AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renumbers the AFPAI12 item rows for the shared Ano and mes. Unlike the three methods above,
    ''' the month here comes from the shared value, not a literal.
    ''' </summary>
    Public Function UPDATEMensal(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            ' Every movement of that period is moved together, because the statement has no MOVTO
            ' filter.
            banco.Execute("UPDATE AFPAI12 SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears one employee's calculation for the shared period. manterCalculoMes = 0 also removes
    ''' AFPAI12, TbSalarioMaternidade and VALORES rows of the current movimento. Any other value
    ''' keeps them and clears only the bases tables.
    ''' </summary>
    Public Function DeletaCalculo(codigo As Integer, manterCalculoMes As Integer, IdMovimento As Integer) As Boolean
        Try
            ' For example, manterCalculoMes = 1 skips this block, so only BasesItem, BasesItemIR
            ' and Bases lose their rows for IdMovimento.
            If manterCalculoMes = 0 Then
                Dim variavel As Integer
                ' The count is taken first so the deletes run only when the employee has AFPAI12
                ' rows for this movimento.
                variavel = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " and movto = " & movimento & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "").SingleOrDefault
                ' TbSalarioMaternidade is cleared only inside this check, so its rows stay
                ' whenever AFPAI12 has none for the employee.
                If variavel > 0 Then
                    ' Removes the employee's item rows for the shared year, month and movimento.
                    banco.Execute("DELETE FROM AFPAI12 WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " and movto = " & movimento & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")
                    ' Clears the maternity-pay rows for the same year, month, movement and CHAPA,
                    ' keeping them in step with the AFPAI12 delete above.
                    banco.Execute("DELETE FROM TbSalarioMaternidade WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " and ANO = " & Ano & " AND MES = " & mes & "  and movto = " & movimento & " AND CHAPA = " & codigo & "")
                End If

                ' VALORES is checked and cleared on its own, so its rows are removed even when
                ' AFPAI12 had none.
                variavel = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " and movto = " & movimento & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & " AND MOVTO = " & movimento & "").SingleOrDefault
                If variavel > 0 Then
                    ' Deletes the VALORES rows for the same key as the count above.
                    banco.Execute("delete from VALORES where CODEMP = " & empresa & " AND CODFIRMA = " & firma & " and movto = " & movimento & " and ANO = " & Ano & " AND MES = " & mes & " and CHAPA = " & codigo & " AND MOVTO = " & movimento & "")
                End If
            End If
            ' The three bases tables are always cleared, matched on IdMovimento rather than
            ' movimento, so the caller must pass the IdMovimento the bases were written with.
            banco.Execute("Delete from BasesItem where codemp = " & empresa & " and codfirma = " & firma & " and ano = " & Ano & " and mes = " & mes & " and IdMovimento = " & IdMovimento & " and chapa = " & codigo & "")
            ' BasesItemIR is cleared with the same filter as BasesItem.
            banco.Execute("Delete from BasesItemIR where codemp = " & empresa & " and codfirma = " & firma & " and ano = " & Ano & " and mes = " & mes & " and IdMovimento = " & IdMovimento & " and chapa = " & codigo & "")
            ' Bases is cleared last with the same filter. A failure in an earlier statement skips
            ' the rest, because there is no transaction and the Catch is reached at once.
            banco.Execute("Delete from Bases where codemp = " & empresa & " and codfirma = " & firma & " and ano = " & Ano & " and mes = " & mes & " and IdMovimento = " & IdMovimento & " and chapa = " & codigo & "")
        Catch ex As Exception
            ' A failure shows the server message in a message box instead of reaching the caller,
            ' and rows deleted before the failure stay deleted.
            MsgBox(ex.Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Reads the dependants of one CHAPA from AFPAI08 for the shared year and month, with their
    ''' birth date and income-tax flag mapped to Dependente.
    ''' </summary>
    Public Function VerificaDependenteList(codigo As Integer) As List(Of Dependente)
        Try
            Dim variavel As List(Of Dependente)
            ' Every filter value is a Dapper parameter. The SQL names use upper case (@EMPRESA,
            ' @FIRMA) while the anonymous object uses mixed case (.Empresa, .Firma).
            variavel = banco.Query(Of Dependente)("SELECT A8.Id, " &
                                    "A8.CHAPA, " &
                                    "A8.NOMDEP AS Nome, " &
                                    "A8.DTNASC AS DATANASCIMENTO, " &
                                    "A8.DEPENIR AS IMPOSTORENDA " &
                                "FROM AFPAI08 A8 " &
                                "WHERE A8.CODEMP = @EMPRESA " &
                                "AND A8.CODFIRMA = @FIRMA " &
                                "AND A8.ANO = @ANO " &
                                "AND A8.MES = @MES " &
                                "AND A8.CHAPA = @codigo", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = mes, .codigo = codigo}).ToList
            ' An empty list means the employee has no dependants recorded for that period.
            Return variavel
        Catch ex As Exception
            ' Nothing means the query failed.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads every TempoServicoCovid row of one CHAPA, without any year or month filter, mapped
    ''' onto ManutencaoPelvivo.
    ''' </summary>
    Public Function VerificaTempoServicoCovidList(codigo As Integer) As List(Of ManutencaoPelvivo)
        Try
            Dim lista As List(Of ManutencaoPelvivo)
            ' Columns without an alias map only if ManutencaoPelvivo has properties with those
            ' names; Dapper leaves unmatched columns out.
            lista = banco.Query(Of ManutencaoPelvivo)("Select Chapa, " &
                                                    "Lei191, " &
                                                    "DataIni, " &
                                                    "DataFim, " &
                                                    "MAQUINA, " &
                                                    "USUARIO, " &
                                                    "DATAHORA " &
                                               "from TempoServicoCovid " &
                                               "where codemp = " & empresa & " And codfirma = " & firma & " And chapa = " & codigo & "").ToList

            ' There can be several rows, one for each period recorded for the employee.
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads one employee's AFWAI07 rows for the shared Ano and mes, mapped onto ManutencaoPelvivo,
    ''' with CODVENDES exposed as Item.
    ''' </summary>
    Public Function VerificaAFWAI07List(codigo As Integer) As List(Of ManutencaoPelvivo)
        Try
            Dim lista As List(Of ManutencaoPelvivo)
            ' The column list matches the fields written by InsertAFWAI07, so a row read here can
            ' be written back under another CHAPA or period.
            lista = banco.Query(Of ManutencaoPelvivo)("SELECT MES, " &
                                                        "CHAPA, " &
                                                        "DIGITO, " &
                                                        "CODVENDES AS Item, " &
                                                        "CLASSE, " &
                                                        "TIPO, " &
                                                        "VALOR, " &
                                                        "PENSAO, " &
                                                        "DIGPENSAO, " &
                                                        "CODPENSAO, " &
                                                        "LIMITE, " &
                                                        "SECAO, " &
                                                        "Quantidade, " &
                                                        "Parcelas, " &
                                                        "DataInicio, " &
                                                        "Movto, " &
                                                        "DecimoTerceiro, " &
                                                        "maquina, " &
                                                        "usuario, " &
                                                        "datahora, " &
                                                        "obs, " &
                                                        "TipoAto, " &
                                                        "NroAto, " &
                                                        "AnoAto, " &
                                                        "DataAto, " &
                                                        "ReferenciaItem " &
                                               "FROM AFWAI07 " &
                                               "WHERE CODEMP = " & empresa & " " &
                                               "AND CODFIRMA = " & firma & " " &
                                               "AND ANO = " & Ano & " " &
                                               "AND MES = " & mes & " " &
                                               "AND CHAPA = " & codigo & "").ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes one TempoServicoCovid row under the shared empresa and firma and returns True when
    ''' the insert does not throw.
    ''' </summary>
    Public Function InserirTempoCovid(Chapa As Integer,
                                      Lei191 As Integer,
                                      DataIni As DateTime?,
                                      DataFim As DateTime?,
                                      MAQUINA As String,
                                      USUARIO As String,
                                      DATAHORA As DateTime) As Boolean

        Try

            ' Empresa and firma are concatenated into VALUES, and the rest go as Dapper
            ' parameters. A DataIni or DataFim with no value is sent as NULL.
            banco.Execute("Insert into TempoServicoCovid (CODEMP, " &
                                                          "CODFIRMA, " &
                                                          "Chapa, " &
                                                          "Lei191, " &
                                                          "DataIni, " &
                                                          "DataFim, " &
                                                          "MAQUINA, " &
                                                          "USUARIO, " &
                                                          "DATAHORA) " &
                   "Values (" & empresa & ", " &
                    "" & firma & ", " &
                    "@Chapa, " &
                    "@Lei191, " &
                    "@DataIni, " &
                    "@DataFim, " &
                    "@MAQUINA, " &
                    "@USUARIO, " &
                    "@DATAHORA)", New With {.Chapa = Chapa,
                    .Lei191 = Lei191,
                    .DataIni = DataIni,
                    .DataFim = DataFim,
                    .MAQUINA = MAQUINA,
                    .USUARIO = USUARIO,
                    .DATAHORA = DATAHORA})

            ' True means one insert statement ran without an exception.
            Return True
        Catch ex As Exception
            ' Any error, such as a duplicate key, gives False.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Inserts one AFWAI07 row for the shared empresa, firma and Ano, with the month taken from
    ''' MES. It returns True unless the insert throws.
    ''' </summary>
    Public Function InsertAFWAI07(MES As Integer,
                                  CHAPA As Integer,
                                  DIGITO As Integer,
                                  CODVENDES As Integer,
                                  CLASSE As String,
                                  Tipo As String,
                                  Valor As Decimal?,
                                  PENSAO As Integer,
                                  DIGPENSAO As Integer,
                                  CODPENSAO As Integer,
                                  DecimoTerceiro As String,
                                  DataInicio As DateTime?,
                                  LIMITE As DateTime?,
                                  Secao As Integer?,
                                  QUANTIDADE As Integer,
                                  PARCELAS As Integer,
                                  obs As String,
                                  TipoAto As Integer?,
                                  NroAto As String,
                                  AnoAto As Integer?,
                                  DataAto As DateTime?,
                                  Movto As Integer,
                                  maquina As String,
                                  usuario As String,
                                  DataHora As String,
                                  ReferenciaItem As String) As Boolean
        Try

            ' ANO comes from the shared Ano while MES comes from the argument, so copying rows
            ' into another year needs the shared value changed first. Nullable arguments with no
            ' value are stored as NULL. DataHora is a String, so any conversion to the column's
            ' type happens on the server.
            banco.Execute("INSERT INTO AFWAI07 ( " &
                    "CODEMP, " &
                    "CODFIRMA, " &
                    "ANO, " &
                    "MES, " &
                    "CHAPA, " &
                    "DIGITO, " &
                    "CODVENDES, " &
                    "CLASSE, " &
                    "Tipo, " &
                    "Valor, " &
                    "PENSAO, " &
                    "DIGPENSAO, " &
                    "CODPENSAO, " &
                    "DecimoTerceiro, " &
                    "DataInicio, " &
                    "LIMITE, " &
                    "Secao, " &
                    "QUANTIDADE, " &
                    "PARCELAS, " &
                    "obs, " &
                    "TipoAto, " &
                    "NroAto, " &
                    "AnoAto, " &
                    "DataAto, " &
                    "Movto, " &
                    "maquina, " &
                    "usuario, " &
                    "DataHora, " &
                    "ReferenciaItem " &
                ") VALUES ( " &
                    "" & empresa & ", " &
                    "" & firma & ", " &
                    "" & Ano & ", " &
                    "@Mes, " &
                    "@CHAPA, " &
                    "@DIGITO, " &
                    "@CODVENDES, " &
                    "@CLASSE, " &
                    "@Tipo, " &
                    "@Valor, " &
                    "@PENSAO, " &
                    "@DIGPENSAO, " &
                    "@CODPENSAO, " &
                    "@DecimoTerceiro, " &
                    "@DataInicio, " &
                    "@LIMITE, " &
                    "@Secao, " &
                    "@QUANTIDADE, " &
                    "@PARCELAS, " &
                    "@obs, " &
                    "@TipoAto, " &
                    "@NroAto, " &
                    "@AnoAto, " &
                    "@DataAto, " &
                    "@Movto, " &
                    "@maquina, " &
                    "@usuario, " &
                    "@DataHora, " &
                    "@ReferenciaItem " &
            ")", New With {.Mes = MES,
                .CHAPA = CHAPA,
                .DIGITO = DIGITO,
                .CODVENDES = CODVENDES,
                .CLASSE = CLASSE,
                .Tipo = Tipo,
                .Valor = Valor,
                .PENSAO = PENSAO,
                .DIGPENSAO = DIGPENSAO,
                .CODPENSAO = CODPENSAO,
                .DecimoTerceiro = DecimoTerceiro,
                .DataInicio = DataInicio,
                .LIMITE = LIMITE,
                .Secao = Secao,
                .QUANTIDADE = QUANTIDADE,
                .PARCELAS = PARCELAS,
                .obs = obs,
                .TipoAto = TipoAto,
                .NroAto = NroAto,
                .AnoAto = AnoAto,
                .DataAto = DataAto,
                .Movto = Movto,
                .maquina = maquina,
                .usuario = usuario,
                .DataHora = DataHora,
                .ReferenciaItem = ReferenciaItem})
            ' True means the statement ran without an exception.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads one employee's AFTAI10 rows for the shared Ano, only for month 1, as written in the
    ''' query text.
    ''' </summary>
    Public Function VerificaAFTAI10List(codigo As Integer) As List(Of ManutencaoPelvivo)
        Try
            Dim lista As List(Of ManutencaoPelvivo)
            ' The month-1 filter here and the month-2 filter in UPDATEAFTAI10 are both fixed in
            ' the text, so each touches only its own month.
            lista = banco.Query(Of ManutencaoPelvivo)("SELECT CHAPA AS Codigo, " &
                                                        "DIGITO, " &
                                                        "CODVENDES AS Item, " &
                                                        "HVENDES AS Horas, " &
                                                        "VALVENDES AS Valor, " &
                                                        "MOVTO, " &
                                                        "CODTAB, " &
                                                        "maquina, " &
                                                        "usuario, " &
                                                        "datahora, " &
                                                        "coletivo, " &
                                                        "hhmm, " &
                                                        "CompetenciaIni, " &
                                                        "CompetenciaFim, " &
                                                        "TipoAto, " &
                                                        "NroAto, " &
                                                        "AnoAto, " &
                                                        "DataAto, " &
                                                        "OBS, " &
                                                        "ReferenciaItem " &
                                           "FROM AFTAI10 " &
                                           "WHERE CODEMP = " & empresa & " " &
                                           "AND CODFIRMA = " & firma & " " &
                                           "AND ANO = " & Ano & " " &
                                           "AND MES = 1 " &
                                           "AND CHAPA = " & codigo & "").ToList

            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts one AFTAI10 row for the shared empresa, firma and Ano, with MES taken from the
    ''' argument. It returns True unless the statement throws.
    ''' </summary>
    Public Function InsertAFTAI10(MES As Integer,
                              CHAPA As Integer,
                              DIGITO As Integer,
                              CODVENDES As Integer,
                              HVENDES As Decimal?,
                              VALVENDES As Decimal?,
                              CodTab As Integer,
                              CompetenciaIni As DateTime?,
                              CompetenciaFim As DateTime?,
                              Obs As String,
                              TipoAto As Integer?,
                              NroAto As String,
                              AnoAto As Integer?,
                              DataAto As DateTime?,
                              MOVTO As Integer,
                              MAQUINA As String,
                              USUARIO As String,
                              DATAHORA As String,
                              ReferenciaItem As String) As Boolean
        Try

            ' Nullable hours, value, competence dates and act fields are stored as NULL when they
            ' have no value. DATAHORA is sent as a String and converted by the server.
            banco.Execute("INSERT INTO AFTAI10 ( " &
                    "CODEMP, " &
                    "CODFIRMA, " &
                    "ANO, " &
                    "MES, " &
                    "CHAPA, " &
                    "DIGITO, " &
                    "CODVENDES, " &
                    "HVENDES, " &
                    "VALVENDES, " &
                    "CodTab, " &
                    "CompetenciaIni, " &
                    "CompetenciaFim, " &
                    "Obs, " &
                    "TipoAto, " &
                    "NroAto, " &
                    "AnoAto, " &
                    "DataAto, " &
                    "MOVTO, " &
                    "MAQUINA, " &
                    "USUARIO, " &
                    "DATAHORA, " &
                    "ReferenciaItem " &
                ") VALUES ( " &
                    "" & empresa & ", " &
                    "" & firma & ", " &
                    "" & Ano & ", " &
                    "@Mes, " &
                    "@CHAPA, " &
                    "@DIGITO, " &
                    "@CODVENDES, " &
                    "@HVENDES, " &
                    "@VALVENDES, " &
                    "@CodTab, " &
                    "@CompetenciaIni, " &
                    "@CompetenciaFim, " &
                    "@Obs, " &
                    "@TipoAto, " &
                    "@NroAto, " &
                    "@AnoAto, " &
                    "@DataAto, " &
                    "@MOVTO, " &
                    "@MAQUINA, " &
                    "@USUARIO, " &
                    "@DATAHORA, " &
                    "@ReferenciaItem " &
                ")", New With {.Mes = MES,
                    .CHAPA = CHAPA,
                    .DIGITO = DIGITO,
                    .CODVENDES = CODVENDES,
                    .HVENDES = HVENDES,
                    .VALVENDES = VALVENDES,
                    .CodTab = CodTab,
                    .CompetenciaIni = CompetenciaIni,
                    .CompetenciaFim = CompetenciaFim,
                    .Obs = Obs,
                    .TipoAto = TipoAto,
                    .NroAto = NroAto,
                    .AnoAto = AnoAto,
                    .DataAto = DataAto,
                    .MOVTO = MOVTO,
                    .MAQUINA = MAQUINA,
                    .USUARIO = USUARIO,
                    .DATAHORA = DATAHORA,
                    .ReferenciaItem = ReferenciaItem})
            ' True means only that no exception occurred.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists AFTWI10 rows with the employee name for the shared Ano, mes and movimento, across
    ''' every CHAPA in that period.
    ''' </summary>
    Public Function VerificaAFTWI10List(codigo As Integer) As List(Of LancamentosVariaveis)
        Try
            Dim lista As List(Of LancamentosVariaveis)
            ' The INNER JOIN to AFPAI09 drops rows whose CHAPA has no AFPAI09 record. The ordering
            ' puts the highest CHAPA first and, within each employee, sorts by item code.
            lista = banco.Query(Of LancamentosVariaveis)("SELECT AF.CHAPA AS Codigo, " &
                                                        "AF.DIGITO, " &
                                                        "A9.NOME, " &
                                                        "AF.CODVENDES AS Item, " &
                                                        "AF.HVENDES AS Horas, " &
                                                        "AF.Valvendes AS Valor, " &
                                                        "AF.CODTAB, " &
                                                        "AF.CompetenciaIni, " &
                                                        "AF.CompetenciaFim, " &
                                                        "AF.TipoAto, " &
                                                        "AF.NroAto, " &
                                                        "AF.AnoAto, " &
                                                        "AF.DataAto, " &
                                                        "AF.OBS AS Observacao, " &
                                                        "AF.ReferenciaItem " &
                                           "FROM AFTWI10 AF " &
                                           "INNER JOIN AFPAI09 A9 ON A9.CODEMP = AF.CODEMP " &
                                                                "AND A9.CODFIRMA = AF.CODFIRMA " &
                                                                "AND A9.CHAPA = AF.CHAPA " &
                                               "WHERE AF.CODEMP = @Empresa " &
                                               "AND AF.CODFIRMA = @Firma " &
                                               "AND AF.ANO = @Ano " &
                                               "AND AF.MES = @Mes " &
                                               "AND AF.MOVTO = @Movimento " &
                                               "ORDER BY AF.CHAPA DESC, AF.CODVENDES", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = mes, .Movimento = movimento}).ToList

            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function InsertAFTWI10(valores13 As Valores13) As Boolean
        Try

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists MOVREC rows with the employee name for the shared Ano, mes and movimento, across every
    ''' CHAPA in that period.
    ''' </summary>
    Public Function VerificaMOVRECList(codigo As Integer) As List(Of LancamentosVariaveis)
        Try
            Dim lista As List(Of LancamentosVariaveis)
            ' As with AFTWI10, MOVREC rows lacking an AFPAI09 match are dropped, and the order is
            ' CHAPA descending, then CODVENDES.
            lista = banco.Query(Of LancamentosVariaveis)("SELECT M.CHAPA AS Codigo, " &
                                                        "M.DIGITO, " &
                                                        "A9.NOME, " &
                                                        "M.CODVENDES AS Item, " &
                                                        "M.HVENDES AS Horas, " &
                                                        "M.Valvendes AS Valor, " &
                                                        "M.TipoAto, " &
                                                        "M.NroAto, " &
                                                        "M.AnoAto, " &
                                                        "M.DataAto, " &
                                                        "M.OBS AS Observacao, " &
                                                        "M.ReferenciaItem " &
                                           "FROM MOVREC M " &
                                           "INNER JOIN AFPAI09 A9 ON A9.CODEMP = M.CODEMP " &
                                                                "AND A9.CODFIRMA = M.CODFIRMA " &
                                                                "AND A9.CHAPA = M.CHAPA " &
                                                "WHERE M.CODEMP = @Empresa " &
                                               "AND M.CODFIRMA = @Firma " &
                                               "AND M.ANO = @Ano " &
                                               "AND M.MES = @Mes " &
                                               "AND M.MOVTO = @Movimento " &
                                               "ORDER BY M.CHAPA DESC, M.CODVENDES", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = mes, .Movimento = movimento}).ToList

            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function InsertMOVREC(valores13 As Valores13) As Boolean
        Try

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Renumbers AFPAI08 dependants from codigo to codigoNovo for the shared Ano and mes only.
    ''' </summary>
    Public Function Update(codigo As Integer, codigoNovo As Integer) As Boolean
        Try
            ' Dependants in other periods keep the old number. True is returned even when no row
            ' changed.
            banco.Execute("UPDATE AFPAI08 SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes VALORES rows of one CHAPA for the shared period and movimento, narrowed to one
    ''' Rescisao value when rescisao is given. It returns True only if at least one row went away.
    ''' </summary>
    Public Function Delete(codigoFuncionario As Integer, Optional rescisao As String = Nothing) As Boolean
        Try
            ' Under the language's overload rules, a call with one argument binds to the Delete
            ' overload that has no optional parameter, which clears valores_13. This branch runs
            ' only when Nothing is passed explicitly as the second argument.
            If rescisao Is Nothing Then
                ' Execute returns the number of affected rows, so "nothing to delete" and
                ' "deleted" give False and True respectively.
                Return banco.Execute("delete from valores where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = mes, .Movimento = movimento, .Funcionario = codigoFuncionario}) <> 0
            Else
                ' Only rows whose Rescisao equals the given text are removed; the employee's other
                ' VALORES rows stay.
                Return banco.Execute("delete from valores where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario and Rescisao = @Rescisao", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = mes, .Movimento = movimento, .Funcionario = codigoFuncionario, .Rescisao = rescisao}) <> 0
            End If
        Catch ex As Exception
            ' Failures show a critical message box naming the CHAPA and then return False.
            MsgBox("Erro ao deletar valores do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites DTAADMISSAO of one CHAPA in AFPAI07 for the shared Ano and the month in indexMes.
    ''' </summary>
    Public Function UPDATEAFPAI07(codigoNovo As Integer, DTAADMISSAO As Date, indexMes As Integer) As Boolean
        Try
            ' The date is sent as ISO 8601 text, which the server reads the same under any date
            ' format. Any time of day in DTAADMISSAO is dropped by the format.
            banco.Execute("UPDATE AFPAI07 SET DTAADMISSAO = '" & DTAADMISSAO.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & indexMes & " AND CHAPA = " & codigoNovo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renumbers ControleFerias rows from codigo to codigoNovo across every year and month, since
    ''' the statement filters on company, firm and CHAPA only.
    ''' </summary>
    Public Function UPDATEControleFerias(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            ' True is returned even when no row had the old number; VerificaControleFerias can be
            ' called first to see whether there is anything to move.
            banco.Execute("UPDATE ControleFerias SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counts ControleFerias rows for the CHAPA across all periods, returning 0 both when there are
    ''' none and when the query fails.
    ''' </summary>
    Public Function VerificaControleFerias(codigo As Integer) As Integer
        Try
            Dim lista As Integer
            ' COUNT(*) always yields exactly one row, so SingleOrDefault reads that value.
            lista = banco.Query(Of Integer)("SELECT COUNT(*) FROM ControleFerias WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "").SingleOrDefault
            Return lista
        Catch ex As Exception
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Renumbers TbControleFeriasLancamento rows for the CHAPA across all periods. True means no
    ''' exception was raised.
    ''' </summary>
    Public Function UPDATETbControleFeriasLancamento(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            banco.Execute("UPDATE TbControleFeriasLancamento SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counts TbControleFeriasLancamento rows for the CHAPA in all periods, giving 0 on error as
    ''' well as on none.
    ''' </summary>
    Public Function VerificaTbControleFeriasLancamento(codigo As Integer) As Integer
        Try
            Dim lista As Integer
            lista = banco.Query(Of Integer)("SELECT COUNT(*) FROM TbControleFeriasLancamento WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "").SingleOrDefault
            Return lista
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Renumbers tb_controleferias_cc rows for the CHAPA across all periods. True means no
    ''' exception was raised.
    ''' </summary>
    Public Function UPDATEtb_controleferias_cc(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            banco.Execute("UPDATE tb_controleferias_cc SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counts tb_controleferias_cc rows for the CHAPA, giving 0 both for none and for a failed
    ''' query.
    ''' </summary>
    Public Function Verificatb_controleferias_cc(codigo As Integer) As Integer
        Try
            Dim lista As Integer
            lista = banco.Query(Of Integer)("SELECT COUNT(*) FROM tb_controleferias_cc WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "").SingleOrDefault
            Return lista
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Renumbers every Faltas row of the CHAPA under the shared company and firm, without any
    ''' period filter.
    ''' </summary>
    Public Function UPDATEFaltas(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            banco.Execute("UPDATE Faltas SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counts Faltas rows of the CHAPA, where 0 can also mean the query failed.
    ''' </summary>
    Public Function VerificaFaltas(codigo As Integer) As Integer
        Try
            Dim lista As Integer
            lista = banco.Query(Of Integer)("SELECT COUNT(*) FROM Faltas WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "").SingleOrDefault
            Return lista
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Renumbers AFPAI99 rows for the CHAPA across every period. True means no exception was
    ''' raised.
    ''' </summary>
    Public Function UPDATEAFPAI99(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            banco.Execute("UPDATE AFPAI99 SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counts AFPAI99 rows for the CHAPA, with failures also reported as 0.
    ''' </summary>
    Public Function VerificaAFPAI99(codigo As Integer) As Integer
        Try
            Dim lista As Integer
            lista = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI99 WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "").SingleOrDefault
            Return lista
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Renumbers AfastamentoCid rows for the CHAPA across every period. True means no exception was
    ''' raised.
    ''' </summary>
    Public Function UPDATEAfastamentoCid(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            banco.Execute("UPDATE AfastamentoCid SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counts AfastamentoCid rows for the CHAPA, with failures also reported as 0.
    ''' </summary>
    Public Function VerificaAfastamentoCid(codigo As Integer) As Integer
        Try
            Dim lista As Integer
            lista = banco.Query(Of Integer)("SELECT COUNT(*) FROM AfastamentoCid WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "").SingleOrDefault
            Return lista
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Renumbers TrabalhadorBeneficioPrevidenciario rows for the CHAPA across every period. True
    ''' means no exception was raised.
    ''' </summary>
    Public Function UPDATETrabalhadorBeneficioPrevidenciario(codigo As Integer, codigoNovo As Integer) As Boolean
        Try

            banco.Execute("UPDATE TrabalhadorBeneficioPrevidenciario SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Counts TrabalhadorBeneficioPrevidenciario rows for the CHAPA, with failures also reported as
    ''' 0.
    ''' </summary>
    Public Function VerificaTrabalhadorBeneficioPrevidenciario(codigo As Integer) As Integer
        Try
            Dim lista As Integer
            lista = banco.Query(Of Integer)("SELECT COUNT(*) FROM TrabalhadorBeneficioPrevidenciario WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND CHAPA = " & codigo & "").SingleOrDefault
            Return lista
        Catch ex As Exception
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Renumbers VALORES rows for the shared Ano and mes across all movements; rows of other
    ''' periods keep the old number.
    ''' </summary>
    Public Function UPDATEValores(codigo As Integer, codigoNovo As Integer) As Boolean
        Try
            banco.Execute("UPDATE VALORES SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renumbers BasesItemIR rows for the shared Ano and mes across every IdMovimento.
    ''' </summary>
    Public Function UPDATEBasesItemIR(codigo As Integer, codigoNovo As Integer) As Boolean
        Try
            banco.Execute("UPDATE BasesItemIR SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            ' A failure shows an information box and returns False, so the caller never sees the
            ' exception itself.
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "InserirBasesItemIR")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renumbers BasesItem rows for the shared Ano and mes; on failure it shows the same message
    ''' box as the other bases renumbering methods.
    ''' </summary>
    Public Function UPDATEBasesItem(codigo As Integer, codigoNovo As Integer) As Boolean
        Try
            banco.Execute("UPDATE BasesItem SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")
            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "InserirBasesItemIR")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renumbers Bases rows for the shared Ano and mes, with the same message box and False on
    ''' failure.
    ''' </summary>
    Public Function UPDATEBases(codigo As Integer, codigoNovo As Integer) As Boolean
        Try
            banco.Execute("UPDATE Bases SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "InserirBasesItemIR")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Renumbers TbSalarioMaternidade rows for the shared Ano and mes across every movement, with a
    ''' message box and False on failure.
    ''' </summary>
    Public Function UPDATETbSalarioMaternidade(codigo As Integer, codigoNovo As Integer) As Boolean
        Try
            banco.Execute("UPDATE TbSalarioMaternidade SET CHAPA = " & codigoNovo & " WHERE CODEMP = " & empresa & " AND CODFIRMA = " & firma & " AND ANO = " & Ano & " AND MES = " & mes & " AND CHAPA = " & codigo & "")

            Return True
        Catch ex As Exception
            MsgBox("Erro ao inserir base item IR!", MsgBoxStyle.Information, "InserirBasesItemIR")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' This is the overload that a one-argument Delete call binds to. It removes the valores_13
    ''' rows of the CHAPA for the shared Ano, mes and movimento.
    ''' </summary>
    Public Function Delete(codigoFuncionario As Integer) As Boolean
        Try
            ' Execute returns the number of rows removed, which drives the Boolean result below.
            Dim linhas As Integer = banco.Execute("delete from valores_13 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and chapa = @Funcionario", New With {.Empresa = empresa, .Firma = firma, .Ano = Ano, .Mes = mes, .Movimento = movimento, .Funcionario = codigoFuncionario})
            ' For example, two removed rows give True, while an employee with no valores_13 rows
            ' gives False even though nothing failed.
            Return If(linhas = 0, False, True)
        Catch ex As Exception
            ' Errors show a critical message box naming the CHAPA and return False, the same value
            ' as "nothing deleted".
            MsgBox("Erro ao deletar valores do 13º do funcionario: " & codigoFuncionario, MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function
End Class

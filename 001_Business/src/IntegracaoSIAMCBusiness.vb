Imports Model
Imports Dapper

''' <summary>
''' Data access for the SIAMC integration, using the `banco` connection inherited from Connection.
''' Most methods filter on the company, firm, year and month held in [Shared], so those must be set
''' before any call. The settings methods filter only on company and firm. Writers report failure by
''' returning False instead of throwing, and most readers return Nothing or 0.
''' </summary>
Public Class IntegracaoSIAMCBusiness
    Inherits Connection

    ''' <summary>
    ''' Writes one AFWAI07 row for the current period and movement from an IntegracaoSIAMC. Any
    ''' exception is swallowed and returned as False, so the caller gets no detail about the
    ''' failure.
    ''' </summary>
    Public Function Insert(integracao As IntegracaoSIAMC) As Boolean
        Try
            ' The timestamp is formatted as invariant-culture text, so the stored format does not
            ' depend on the machine's regional settings.
            Dim agora = Now().ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Builds the installment reference as "current/total". For example, ParcelaAtual 3 and
            ' ParcelaTotal 10 give "3/10".
            Dim referenciaItem As String = integracao.ParcelaAtual & "/" & integracao.ParcelaTotal
            ' Seeding DynamicParameters with the object exposes its public properties as
            ' @Matricula, @CodigoEvento, @ValorDescontar, @ParcelaAtual and @ParcelaTotal. The Add
            ' calls below supply the audit values that the object does not carry.
            Dim parametros As New DynamicParameters(integracao)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", agora)
            parametros.Add("ReferenciaAtual", referenciaItem)
            ' Period keys and movement come from [Shared] as literals in the SQL text, while
            ' per-employee data is bound. CLASSE 'V', TIPO 'FI' and the two '0' act fields are the
            ' same for every row written here. QUANTIDADE receives the current installment and
            ' PARCELAS the total.
            banco.Execute("INSERT INTO AFWAI07 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, CODVENDES, CLASSE, TIPO, VALOR, QUANTIDADE, PARCELAS, MOVTO, MAQUINA, USUARIO, DATAHORA, TipoAto, AnoAto, ReferenciaItem ) " &
                                                    "VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Matricula, @CodigoEvento, 'V', 'FI', @ValorDescontar, @ParcelaAtual, @ParcelaTotal, " & [Shared].Movimento & ", @MaquinaAtual, @UsuarioAtual, @DataHoraAtual, '0', '0', @ReferenciaAtual )", parametros)
            ' Returns True without checking the affected row count.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Records the employee's discount in ConsigNet for the current period. That table has no
    ''' movement column. Unlike Insert, no installment data is stored. Any exception becomes False.
    ''' </summary>
    Public Function InsertConsigNet(integracao As IntegracaoSIAMC) As Boolean
        Try
            Dim agora = Now().ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(integracao)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", agora)
            ' ITEM takes the event code, and VALOR takes the amount to discount.
            banco.Execute("INSERT INTO ConsigNet ( CODEMP, CODFIRMA, ANO, MES, CHAPA, CPF, ITEM, VALOR, MAQUINA, USUARIO, DATAHORA ) " &
                                                    "VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Matricula, @CPF, @CodigoEvento, @ValorDescontar, @MaquinaAtual, @UsuarioAtual, @DataHoraAtual)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Updates the ConsigNet row keyed by company, firm, year, month, CHAPA and ITEM, which is the
    ''' same key CountConsigNet counts on. When that count is 0, this UPDATE changes nothing but
    ''' still returns True.
    ''' </summary>
    Public Function UpDateConsigNet(integracao As IntegracaoSIAMC) As Boolean
        Try
            Dim agora = Now().ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(integracao)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", agora)
            ' ITEM appears only in the WHERE clause, so an existing row's event code never changes
            ' here; only CPF, value and audit fields are rewritten.
            banco.Execute("UPDATE ConsigNet SET CPF = @CPF, VALOR = @ValorDescontar, maquina = @MaquinaAtual, usuario = @UsuarioAtual, DataHora = @DataHoraAtual " &
                                                         "WHERE CODEMP = " & [Shared].Empresa & " " &
                                                         "AND CODFIRMA = " & [Shared].Firma & " " &
                                                         "AND ANO = " & [Shared].Ano & " " &
                                                         "AND MES = " & [Shared].Mes & " " &
                                                         "AND CHAPA = @Matricula " &
                                                         "AND ITEM = @CodigoEvento", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the AFWAI07 row that Insert creates for the same employee, item and movement. It
    ''' returns True even when no row matched, because Execute's affected-row count is ignored.
    ''' </summary>
    Public Function Update(integracao As IntegracaoSIAMC) As Boolean
        Try
            Dim agora = Now().ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Uses the same "current/total" derivation as Insert, so an updated row keeps that
            ' format.
            Dim referenciaItem As String = integracao.ParcelaAtual & "/" & integracao.ParcelaTotal
            Dim parametros As New DynamicParameters(integracao)
            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", [Shared].Usuario)
            parametros.Add("DataHoraAtual", agora)
            parametros.Add("ReferenciaAtual", referenciaItem)
            ' CODVENDES is in both SET and WHERE with the same parameter, so the item code itself
            ' stays the same. The WHERE clause matches exactly the key counted by
            ' VerificaVariaveisCodItem, including MOVTO.
            banco.Execute("UPDATE AFWAI07 SET CODVENDES = @CodigoEvento, CLASSE = 'V', TIPO = 'FI', VALOR = @ValorDescontar, " &
                                                     "QUANTIDADE = @ParcelaAtual, PARCELAS = @ParcelaTotal, Movto = " & [Shared].Movimento & ", maquina = @MaquinaAtual, " &
                                                     "usuario = @UsuarioAtual, DataHora = @DataHoraAtual, ReferenciaItem = @ReferenciaAtual " &
                                                     "WHERE CODEMP = " & [Shared].Empresa & " " &
                                                     "AND CODFIRMA = " & [Shared].Firma & " " &
                                                     "AND ANO = " & [Shared].Ano & " " &
                                                     "AND MES = " & [Shared].Mes & " " &
                                                     "AND MOVTO = " & [Shared].Movimento & " " &
                                                     "AND CHAPA = @Matricula " &
                                                     "AND CODVENDES = @CodigoEvento", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts the AFWAI07 rows for this employee, item and current movement, which tells whether
    ''' Update has a row to change. No return type is declared, so the result is an Object. After
    ''' the error message box it is Nothing rather than 0.
    ''' </summary>
    Public Function VerificaVariaveisCodItem(codigo As String, item As Integer)
        Try
            ' COUNT always yields exactly one row, so SingleOrDefault returns that count.
            Dim codigoItem As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFWAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item AND MOVTO = @Movimento",
                                                                 New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo, .item = item, .movimento = [Shared].Movimento}, Nothing, True).SingleOrDefault()
            Return codigoItem
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the employees who have AFPAI12 entries in the current period under movement 99.
    ''' Employees whose PensaoJudicial is 'S' are excluded; NULL counts as not flagged. Returns
    ''' Nothing, not an empty list, when the query fails.
    ''' </summary>
    Public Function VerificaFuncionario() As List(Of IntegracaoSIAMC)
        Try
            ' Column aliases match IntegracaoSIAMC property names, so Dapper maps by name.
            ' DISTINCT collapses rows that repeat the same selected values, such as several
            ' AFPAI12 entries for one employee. The LEFT JOINs keep employees with no matching
            ' AFPAI06 or TbAudesp row, leaving PROVIMENTO, Vinculo and Unidade empty.
            ' SituacaoFuncional falls back to '' for an unlisted ATIVID. Vinculo has no ELSE, so
            ' it comes back NULL for a PROVIMENTO outside 1 to 7.
            Dim listaFuncionarios As List(Of IntegracaoSIAMC) = banco.Query(Of IntegracaoSIAMC)("SELECT DISTINCT " &
                                                                                                "A12.CHAPA AS Matricula, " &
                                                                                                "A9.NOME, " &
                                                                                                "A9.CPF, " &
                                                                                                "A9.DTNASC AS DataNascimento, " &
                                                                                                "A7.DTAADMISSAO AS DataAdmissao, " &
                                                                                                "A7.DTDEMISSAO AS DataDemissao, " &
                                                                                                "A7.TIPMOVTO, " &
                                                                                                "CASE A7.ATIVID WHEN 0 THEN 'Ativo' WHEN 1 THEN 'Desligado' WHEN 2 THEN 'Afastado' WHEN 3 THEN 'Segurado' ELSE '' END AS SituacaoFuncional, " &
                                                                                                "A6.PROVIMENTO, " &
                                                                                                "CASE A6.PROVIMENTO WHEN 1 THEN 'Comissão' WHEN 2 THEN 'Efetivo' WHEN 3 THEN 'Agente Político' WHEN 4 THEN 'Aposentado/Pensionista' WHEN 5 THEN 'Contrato com Prazo Determinado' WHEN 6 THEN 'Conselheiro Tutelar' WHEN 7 THEN 'Estagiário' END AS Vinculo, " &
                                                                                                "A.TipoEntidade AS Unidade " &
                                                                                            "FROM AFPAI12 A12 " &
                                                                                            "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A12.CODEMP AND A9.CODFIRMA = A12.CODFIRMA AND A9.CHAPA = A12.CHAPA AND A9.DIGITO = A12.DIGITO " &
                                                                                            "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA " &
                                                                                            "LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO " &
                                                                                            "LEFT JOIN TbAudesp A ON A7.CODEMP = A.CodEmp AND A7.CODFIRMA = A.CodFirma " &
                                                                                            "WHERE A12.CODEMP = " & [Shared].Empresa & " " &
                                                                                            "AND A12.CODFIRMA = " & [Shared].Firma & " " &
                                                                                            "AND A12.ANO = " & [Shared].Ano & " " &
                                                                                            "AND A12.MES = " & [Shared].Mes & " " &
                                                                                            "AND A12.MOVTO = 99 " &
                                                                                            "AND ((A9.PensaoJudicial IS NULL) OR A9.PensaoJudicial <> 'S' ) " &
                                                                                            "ORDER BY A12.CHAPA").ToList
            Return listaFuncionarios

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the ConsigNet rows already stored for the current period. The stored VALOR goes into
    ''' ValorDescontoCalculo and the item into CodigoEvento. Returns Nothing on failure.
    ''' </summary>
    Public Function VerificaConsigNet() As List(Of IntegracaoSIAMC)
        Try
            ' The LEFT JOIN keeps rows with no TbAudesp entry for the company and firm, leaving
            ' Unidade empty.
            Dim listaFuncionarios As List(Of IntegracaoSIAMC) = banco.Query(Of IntegracaoSIAMC)("SELECT " &
                                                                                             "A.TipoEntidade AS Unidade, " &
                                                                                             "C.CHAPA AS Matricula, " &
                                                                                             "C.CPF, " &
                                                                                             "C.ITEM AS CodigoEvento, " &
                                                                                             "C.VALOR AS ValorDescontoCalculo " &
                                                                                            "FROM ConsigNet C " &
                                                                                            "LEFT JOIN TbAudesp A ON C.CODEMP = A.CodEmp AND C.CODFIRMA = A.CodFirma " &
                                                                                            "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND C.ANO = @Ano AND C.MES = @Mes " &
                                                                                            "ORDER BY C.CHAPA",
                                                                                            New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}, Nothing, True).ToList
            Return listaFuncionarios

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts ConsigNet rows on the key UpDateConsigNet uses, so a result above 0 means that update
    ''' will find its row. On error it shows a message and returns 0, which the caller cannot tell
    ''' apart from "no row".
    ''' </summary>
    Public Function CountConsigNet(codigo As Integer, item As Integer) As Integer
        Try
            ' CHAPA is bound here from an Integer, while VerificaVariaveisCodItem binds the same
            ' column from a String.
            Dim count As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM ConsigNet WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND ITEM = @item",
                                                                 New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = codigo, .item = item}, Nothing, True).SingleOrDefault()
            Return count
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts every ConsigNet row for the current period, showing whether anything has been
    ''' recorded for it. The result is 0 both when the table is empty for the period and after an
    ''' error.
    ''' </summary>
    Public Function VerificaRegistroConsigNet() As Integer
        Try
            Dim count As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM ConsigNet WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & "").SingleOrDefault()
            Return count
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same rows as VerificaConsigNet plus the employee name. Returns Nothing on failure.
    ''' </summary>
    Public Function VerificaRetornoFuncionario() As List(Of IntegracaoSIAMC)
        Try
            ' The INNER JOIN to AFPAI09 matches on company, firm and CHAPA only. ConsigNet rows
            ' with no matching AFPAI09 record are dropped. With no DISTINCT, each matching AFPAI09
            ' row yields its own result row.
            Dim listaFuncionarios As List(Of IntegracaoSIAMC) = banco.Query(Of IntegracaoSIAMC)("SELECT " &
                                                                                                "A.TipoEntidade AS Unidade, " &
                                                                                                "C.CHAPA AS Matricula, " &
                                                                                                "A9.NOME, " &
                                                                                                "C.CPF, " &
                                                                                                "C.ITEM AS CodigoEvento, " &
                                                                                                "C.VALOR AS ValorDescontoCalculo " &
                                                                                            "FROM ConsigNet C " &
                                                                                            "LEFT JOIN TbAudesp A ON C.CODEMP = A.CodEmp AND C.CODFIRMA = A.CodFirma " &
                                                                                            "INNER JOIN AFPAI09 A9 ON A9.CODEMP = C.CODEMP AND A9.CODFIRMA = C.CODFIRMA AND A9.CHAPA = C.CHAPA " &
                                                                                            "WHERE C.CODEMP = " & [Shared].Empresa & " " &
                                                                                            "AND C.CODFIRMA = " & [Shared].Firma & " " &
                                                                                            "AND C.ANO = " & [Shared].Ano & " " &
                                                                                            "AND C.MES = " & [Shared].Mes & " " &
                                                                                            "ORDER BY C.CHAPA").ToList
            Return listaFuncionarios

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Sums VALVENDES for the employee's movement-99 entries with item codes below 500 in the
    ''' current period. coalesce turns the NULL that SUM gives on an empty set into 0, so an
    ''' employee with no entries gets 0. Unlike the other readers, errors are rethrown to the
    ''' caller.
    ''' </summary>
    Public Function VerificaMargem(codigo As String) As Decimal
        Try
            Dim valorMargem As Decimal
            valorMargem = banco.Query(Of Decimal)("Select coalesce(sum(valvendes), 0) " &
                                                   "from afpai12 " &
                                                   "where codemp = @Empresa " &
                                                   "and codfirma = @Firma " &
                                                   "and ano = @Ano " &
                                                   "and mes = @Mes " &
                                                   "and chapa = @codigo " &
                                                   "and movto = 99 and codvendes < 500", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}, Nothing, True).SingleOrDefault()
            Return valorMargem
        Catch ex As Exception
            ' Throw without an argument rethrows the same exception and keeps its original stack
            ' trace.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Same base as VerificaMargem, but only counts items whose AFPAI03 definition for the same
    ''' period has MargemCons = 1. There is no coalesce, so SUM over no rows is NULL rather than 0.
    ''' No return type is declared, so the result is an Object, and it is Nothing after any failure.
    ''' </summary>
    Public Function VerificaVencimento(codigo As String)
        Try

            Dim Soma As Decimal = banco.Query(Of Decimal)("SELECT SUM (A12.VALVENDES) FROM AFPAI12 A12 " &
                                                   "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA " &
                                                   "AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " &
                                                   "WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano " &
                                                   "AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = 99 AND A12.CODVENDES < 500 " &
                                                   "AND A3.MargemCons = 1",
                                               New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}, Nothing, True).SingleOrDefault()
            Return Soma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as VerificaVencimento and returns in the same way.
    ''' </summary>
    Public Function VerificaCalculoVencimento(codigo As String)
        Try
            Dim Soma As Decimal = banco.Query(Of Decimal)("SELECT SUM (A12.VALVENDES) FROM AFPAI12 A12 " &
                                                   "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA " &
                                                   "AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " &
                                                   "WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano " &
                                                   "AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = 99 AND A12.CODVENDES < 500 " &
                                                   "AND A3.MargemCons = 1",
                                               New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}, Nothing, True).SingleOrDefault()
            Return Soma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's movement-99 item codes of 500 and above for the period. An item counts
    ''' when AFPAI03 flags it MargemCons = 1, or when its CodTab is 11, 13, 14, 20, 21 or 23. For
    ''' example, item 510 with MargemCons 0 and CodTab 14 is counted, item 510 with MargemCons 0 and
    ''' CodTab 12 is not, and item 450 never is.
    ''' </summary>
    Public Function VerificaDesconto(codigo As String)
        Try

            Dim Soma As Decimal = banco.Query(Of Decimal)("SELECT SUM (A12.VALVENDES) FROM AFPAI12 A12 " &
                                                       "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA " &
                                                       "AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " &
                                                       "WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano " &
                                                       "AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = 99 " &
                                                       "AND A12.CODVENDES >= 500 AND ( A3.MargemCons = 1 OR ( A12.CodTab = 11 OR A12.CodTab = 13 OR A12.CodTab = 20 OR A12.CodTab = 14 OR A12.CodTab = 21 OR A12.CodTab = 23 ))",
                                                   New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}, Nothing, True).SingleOrDefault()
            Return Soma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the VALVENDES of one item for the employee, but only if that item is also present in
    ''' AFWAI07 for the same employee and period; the AFWAI07 join ignores MOVTO. No match gives 0
    ''' from SingleOrDefault. Two different values make SingleOrDefault throw, and the Catch turns
    ''' that into Nothing.
    ''' </summary>
    Public Function VerificaDescontoCalculo(codigo As String, item As String)
        Try

            ' DISTINCT merges repeated identical amounts, for example from several matching
            ' AFWAI07 rows. Only genuinely different amounts make SingleOrDefault fail.
            Dim Soma As Decimal = banco.Query(Of Decimal)("SELECT DISTINCT A12.VALVENDES FROM AFPAI12 A12 " &
                                                       "INNER JOIN AFWAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA " &
                                                       "AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CODVENDES = A12.CODVENDES " &
                                                       "AND A7.CHAPA = A12.CHAPA " &
                                                       "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA " &
                                                       "AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " &
                                                       "WHERE A12.CODEMP = " & [Shared].Empresa & " AND A12.CODFIRMA = " & [Shared].Firma & " AND A12.ANO = " & [Shared].Ano & " " &
                                                       "AND A12.MES = " & [Shared].Mes & " AND A12.CHAPA = @Codigo AND A12.MOVTO = 99 " &
                                                       "AND A12.CODVENDES = @Item", New With {.Codigo = codigo, .Item = item}, Nothing, True).SingleOrDefault()
            Return Soma
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the SIAMC settings for the current company and firm, with no period, mapping Digito to
    ''' DigitoConvenio. It returns Nothing when no row exists, which marks the case for
    ''' InsertParametros rather than UpdateParametros. It also returns Nothing when the query fails
    ''' or finds more than one row.
    ''' </summary>
    Public Function VerificaParametros()
        Try
            Dim itemparametro As IntegracaoSIAMC = banco.Query(Of IntegracaoSIAMC)("SELECT Convenio AS Convenio, Digito AS DigitoConvenio, Versao FROM SIAMCParametros WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").SingleOrDefault()
            ' Only Convenio, DigitoConvenio and Versao are filled on the returned object.
            Return itemparametro
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts the settings row, binding Convenio, DigitoConvenio and Versao directly from the
    ''' object's properties. Returns False on any exception.
    ''' </summary>
    Public Function InsertParametros(integracao As IntegracaoSIAMC) As Boolean
        Try
            banco.Execute("INSERT INTO SIAMCPArametros (CODEMP, CODFIRMA, Convenio, DIgito, Versao) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @Convenio, @DigitoConvenio, @Versao)", integracao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the settings row for the current company and firm. It returns True even when no row
    ''' existed, since the affected count is not checked.
    ''' </summary>
    Public Function UpdateParametros(integracao As IntegracaoSIAMC) As Boolean
        Try
            banco.Execute("UPDATE SIAMCPArametros SET Convenio = @Convenio, Digito = @DigitoConvenio, Versao = @Versao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "", integracao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

Imports Dapper
Imports MySql.Data.MySqlClient
''' <summary>
''' Pulls supplementary-pension data for one employer, firm, year, month and payroll movement out of
''' the payroll tables and returns it as lists of PrevidenciaComplementar, with Dapper filling each
''' property from the column alias of the same name. Pessoas builds one registration row per
''' enrolled employee. PessoasRetorno builds two payroll lines per employee from the AFPAI12
''' entries. PessoasDependente lists dependents for a date range given by the caller. The filter
''' values are read from [Shared] at the moment of each call, so they must be set first, and every
''' method turns any error into a message box and a Nothing result.
''' </summary>
Public Class PrevidenciaComplementarBusiness
    Inherits Connection


    'LISTAR OS SERVIDORES
    Public Function Pessoas() As List(Of PrevidenciaComplementar)
        ' Pessoas starts from the AFPAI09 master record and joins AFPAI07 on employer, firm and
        ' CHAPA only. The year and month sit in the WHERE clause, so only the AFPAI07 snapshot for
        ' @Ano/@Mes survives. An employee is listed only when that snapshot has
        ' PrevidenciaComplementar = 1 and ATIVID other than 1, and the master record's
        ' PensaoJudicial is NULL or empty. A NULL ATIVID also fails the <> 1 test and is left out.
        ' CadastroEntidade comes from TbAudesp matched on employer and firm alone, so every
        ' employee of that firm gets the same value.
        Try

            ' Codes are recoded inside the SELECT. TipoPrev 1 gives RegimeContratacao '02' and 2
            ' gives '01'; SEXO M/F gives 1/2. Any other value of either yields NULL, because those
            ' CASEs have no ELSE. ESTCIVIL maps S, C, I, V, E, M, D to 1, 2, 4, 5, 6, 7, 8, and
            ' anything else to 0. INSTRAIS 1 to 5 become 3; 6, 7 and 12 become 2; 8 to 11, 13 and
            ' 14 become 1; other values become 0. So INSTRAIS 12 yields 2 and 9 yields 1. Orgao
            ' '11', UO '008' and the empty CodigoMovimento and NumeroDependente are constants.
            Dim objList As List(Of PrevidenciaComplementar) = banco.Query(Of PrevidenciaComplementar)("SELECT DISTINCT CASE A7.TipoPrev" +
                                                                                                          " WHEN 1 THEN '02'" +
                                                                                                          " WHEN 2 THEN '01'" +
                                                                                                          " END AS RegimeContratacao," +
                                                                                                          " T.CadastroEntidade," +
                                                                                                          " '11' AS Orgao," +
                                                                                                          " '008' AS UO," +
                                                                                                          " A9.CHAPA AS Codigo," +
                                                                                                          " A9.NOME," +
                                                                                                          " A9.ENDERECO," +
                                                                                                          " A9.Numero," +
                                                                                                          " A9.CEP + A9.EXT_CEP AS CEP," +
                                                                                                          " A9.Complemento," +
                                                                                                          " A9.BAIRRO," +
                                                                                                          " E4.Estado AS UF," +
                                                                                                          " C.Cidade," +
                                                                                                          " '' AS CodigoMovimento," +
                                                                                                          " A9.DDD + A9.TELEFONE AS Telefone," +
                                                                                                          " A9.celddd + A9.CelFone AS Celular," +
                                                                                                          " A9.email," +
                                                                                                          " A9.RG AS NumeroRG," +
                                                                                                          " A9.RGOrgao AS OrgaoExpRG," +
                                                                                                          " A9.RGDtExp AS DataExpedicaoRG," +
                                                                                                          " CN.CIDADE AS Naturalidade," +
                                                                                                          " A9.CPF," +
                                                                                                          " A9.NROPROF AS CTPS," +
                                                                                                          " A9.SERIEPROF AS SerieCTPS," +
                                                                                                          " CASE A9.SEXO" +
                                                                                                          " WHEN 'M' THEN 1" +
                                                                                                          " WHEN 'F' THEN 2" +
                                                                                                          " END AS Sexo," +
                                                                                                          " CASE A9.ESTCIVIL" +
                                                                                                          " WHEN 'S' THEN 1" +
                                                                                                          " WHEN 'C' THEN 2" +
                                                                                                          " WHEN 'I' THEN 4" +
                                                                                                          " WHEN 'V' THEN 5" +
                                                                                                          " WHEN 'E' THEN 6" +
                                                                                                          " WHEN 'M' THEN 7" +
                                                                                                          " WHEN 'D' THEN 8" +
                                                                                                          " ELSE 0" +
                                                                                                          " END AS EstadoCivil," +
                                                                                                          " '' AS NumeroDependente," +
                                                                                                          " A7.DTAADMISSAO AS DataAdesao," +
                                                                                                          " A9.DtNasc AS DataNascimento," +
                                                                                                          " A7.DTAADMISSAO AS DataIngresso," +
                                                                                                          " A7.FUNCDESCR AS Cargo," +
                                                                                                          " CASE A9.INSTRAIS" +
                                                                                                          " WHEN 1 THEN 3" +
                                                                                                          " WHEN 2 THEN 3" +
                                                                                                          " WHEN 3 THEN 3" +
                                                                                                          " WHEN 4 THEN 3" +
                                                                                                          " WHEN 5 THEN 3" +
                                                                                                          " WHEN 6 THEN 2" +
                                                                                                          " WHEN 7 THEN 2" +
                                                                                                          " WHEN 12 THEN 2" +
                                                                                                          " WHEN 8 THEN 1" +
                                                                                                          " WHEN 9 THEN 1" +
                                                                                                          " WHEN 10 THEN 1" +
                                                                                                          " WHEN 11 THEN 1" +
                                                                                                          " WHEN 13 THEN 1" +
                                                                                                          " WHEN 14 THEN 1" +
                                                                                                          " ELSE 0" +
                                                                                                          " END AS Instrucao," +
                                                                                                          " A9.SuperiorCompleto AS Formacao," +
                                                                                                          " ISNULL(V.BasePrevComplFunc, 0) AS SalarioParticipacao," +
                                                                                                          " ISNULL(V.ValorPrevComplFunc, 0) AS ValorPrevComplementarFunc," +
                                                                                                          " ISNULL(V.ValorPrevComplPatro, 0) AS ValorPrevComplementarPatro" +
                                                                                                          " FROM AFPAI09 A9" +
                                                                                                          " INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP" +
                                                                                                          " AND A7.CODFIRMA = A9.CODFIRMA" +
                                                                                                          " AND A7.CHAPA = A9.CHAPA" +
                                                                                                          " LEFT JOIN TbAudesp T ON T.CodEmp = A9.CODEMP" +
                                                                                                          " AND T.CodFirma = A9.CODFIRMA" +
                                                                                                          " LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E " +
                                                                                                          "ON E.Estado = A9.UFPROF" +
                                                                                                          " LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E1 " +
                                                                                                          "ON E1.Estado = A9.UFDNI" +
                                                                                                          " LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E2 " +
                                                                                                          "ON E2.Estado = A9.UFCNH" +
                                                                                                          " LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E3 " +
                                                                                                          "ON E3.Estado = A9.ufNaturalidade" +
                                                                                                          " LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E4 " +
                                                                                                          "ON E4.Estado = A9.UF" +
                                                                                                          " LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CIDADE = A9.CIDADE" +
                                                                                                          " LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE CN ON CN.CodigoIBGECidade = A9.CodigoCidadeNaturalidade" +
                                                                                                          " LEFT JOIN VALORES V ON V.CODEMP = A7.CODEMP" +
                                                                                                          " AND V.CODFIRMA = A7.CODFIRMA" +
                                                                                                          " AND V.ANO = A7.ANO" +
                                                                                                          " AND V.MES = A7.MES" +
                                                                                                          " AND V.CHAPA = A7.CHAPA" +
                                                                                                          " AND V.MOVTO = @Movimento" +
                                                                                                          " WHERE ( A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '' )" +
                                                                                                          " AND A9.CODEMP = @Empresa" +
                                                                                                          " AND A9.CODFIRMA = @Firma" +
                                                                                                          " AND A7.ANO = @Ano" +
                                                                                                          " AND A7.MES = @Mes" +
                                                                                                          " AND A7.ATIVID <> 1" +
                                                                                                          " AND A7.PrevidenciaComplementar = 1" +
                                                                                                          " ORDER BY A9.CHAPA DESC",
                                                                                                          New With {.Movimento = [Shared].Movimento, .Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes},
                                                                                                          buffered:=True).ToList()

            ' The three amounts come from the VALORES row with the same employer, firm, year,
            ' month and CHAPA whose MOVTO equals @Movimento. The join is LEFT, so an employee
            ' without such a row is still listed, and ISNULL turns the missing amounts into 0. UF
            ' comes from the E4 lookup on A9.UF, Cidade from CidadeIBGE matched by city name, and
            ' Naturalidade from CidadeIBGE matched by IBGE city code. Several matches in a lookup
            ' give several rows for one CHAPA, and DISTINCT merges only rows identical in every
            ' column. Rows are ordered by CHAPA descending, and no match gives an empty list.
            Return objList

        Catch ex As Exception
            ' Any failure here is swallowed after a modal message box, whether in connecting,
            ' running the SQL or mapping a column onto a property. The exception object is not
            ' passed on, so the caller cannot tell which step failed.
            MsgBox("Erro ao verificar os Servidores!", MsgBoxStyle.Information)
            ' Callers must test for Nothing rather than for an empty list. Nothing means the query
            ' failed, while a month with no enrolled employees reaches the Return above with an
            ' empty list.
            Return Nothing
        End Try
    End Function
    'FIM - LISTAR OS SERVIDORES


    'LISTAR OS SERVIDORES | RETORNO
    Public Function PessoasRetorno() As List(Of PrevidenciaComplementar)
        ' PessoasRetorno produces payroll lines rather than registration rows: for each employee,
        ' a salary-base line and a contribution line at 0.02 of that base, both summed from the
        ' same AFPAI12 entries. The two queries share the same FROM, WHERE and GROUP BY, so each
        ' selects the same employee groups. Each group yields exactly one line in each query, as
        ' long as the data does not change between the two calls. The values for employer, firm,
        ' year, month and movement are all read from [Shared].
        Try
            ' The list is filled in two blocks: all the '000002' lines first, then all the
            ' '070150' lines. Neither query has ORDER BY, so the order of employees inside each
            ' block is whatever the database returns. A consumer that pairs an employee's two
            ' lines has to match them on MatriculaServidor or CPF, not on position. CodigoCliente,
            ' Populacao, Orgao, UO and PV are fixed literals in both queries.
            Dim objlist As New List(Of PrevidenciaComplementar)
            'tipo 5

            Dim objList001 As List(Of PrevidenciaComplementar) = banco.Query(Of PrevidenciaComplementar)("SELECT '000' AS CodigoCliente," +
                                                                                                        " '0' AS Populacao," +
                                                                                                        " A9.CHAPA AS MatriculaServidor," +
                                                                                                        " '11' AS Orgao," +
                                                                                                        " '008' AS UO," +
                                                                                                        " '00' AS PV," +
                                                                                                        " A9.CPF," +
                                                                                                        " CAST (A12.ANO AS VARCHAR(4)) + RIGHT ( '00' + CAST (A12.MES AS VARCHAR(2)), 2 ) AS AnoMes," +
                                                                                                        " CAST (A12.ANO AS VARCHAR(4)) + RIGHT ( '00' + CAST (A12.MES AS VARCHAR(2)), 2 ) AS AnoMesReferencia," +
                                                                                                        " '000002' AS CodigoRubrica," +
                                                                                                        " 'SALARIO DE PARTICIPACAO' AS NomeRubrica," +
                                                                                                        " SUM (A12.VALVENDES) AS Valor," +
                                                                                                        " '00000' AS Percentual," +
                                                                                                        " 'V' AS Natureza" +
                                                                                                        " FROM AFPAI12 A12" +
                                                                                                        " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A12.CODEMP" +
                                                                                                        " AND A9.CODFIRMA = A12.CODFIRMA" +
                                                                                                        " AND A9.CHAPA = A12.CHAPA" +
                                                                                                        " WHERE A12.CODEMP = @Empresa" +
                                                                                                        " AND A12.CODFIRMA = @Firma" +
                                                                                                        " AND A12.ANO = @Ano" +
                                                                                                        " AND A12.MES = @Mes" +
                                                                                                        " AND A12.CODVENDES < 500" +
                                                                                                        " AND A12.MOVTO = @Movimento" +
                                                                                                        " AND A12.CHAPA IN (SELECT CHAPA FROM AFPAI07 WHERE CODEMP = A12.CODEMP AND CODFIRMA = A12.CODFIRMA AND ANO = A12.ANO AND MES = A12.MES AND PrevidenciaComplementar = 1)" +
                                                                                                        " GROUP BY A9.CHAPA," +
                                                                                                        " A9.CPF," +
                                                                                                        " A12.ANO," +
                                                                                                        " A12.MES",
                                                                                                        New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento},
                                                                                                        buffered:=True).ToList()
            ' Valor sums VALVENDES over the employee's AFPAI12 entries with CODVENDES below 500 in
            ' movement @Movimento. The sum covers only CHAPAs whose AFPAI07 row for the same
            ' employer, firm, year and month has PrevidenciaComplementar = 1. AnoMes and
            ' AnoMesReferencia hold the same value: the four-digit year followed by the month
            ' padded to two digits. For month 3, '00' + '3' is '003' and RIGHT(…, 2) keeps '03';
            ' month 11 gives '0011' and keeps '11'. An employee with no qualifying entry gets no
            ' line in either block.
            objlist.AddRange(objList001)

            'tipo 6
            Dim objList002 As List(Of PrevidenciaComplementar) = banco.Query(Of PrevidenciaComplementar)("SELECT '000' AS CodigoCliente," +
                                                                                                        " '0' AS Populacao," +
                                                                                                        " A9.CHAPA AS MatriculaServidor," +
                                                                                                        " '11' AS Orgao," +
                                                                                                        " '008' AS UO," +
                                                                                                        " '00' AS PV," +
                                                                                                        " A9.CPF," +
                                                                                                        " CAST (A12.ANO AS VARCHAR(4)) + RIGHT ( '00' + CAST (A12.MES AS VARCHAR(2)), 2 ) AS AnoMes," +
                                                                                                        " CAST (A12.ANO AS VARCHAR(4)) + RIGHT ( '00' + CAST (A12.MES AS VARCHAR(2)), 2 ) AS AnoMesReferencia," +
                                                                                                        " '070150' AS CodigoRubrica," +
                                                                                                        " 'CONTRIBUICAO PARTICIPANTE ATIVO' AS NomeRubrica," +
                                                                                                        " ROUND(SUM(A12.VALVENDES) * 0.02, 2) AS Valor," +
                                                                                                        " '00200' AS Percentual," +
                                                                                                        " 'D' AS Natureza" +
                                                                                                        " FROM AFPAI12 A12" +
                                                                                                        " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A12.CODEMP" +
                                                                                                        " AND A9.CODFIRMA = A12.CODFIRMA" +
                                                                                                        " AND A9.CHAPA = A12.CHAPA" +
                                                                                                        " WHERE A12.CODEMP = @Empresa" +
                                                                                                        " AND A12.CODFIRMA = @Firma" +
                                                                                                        " AND A12.ANO = @Ano" +
                                                                                                        " AND A12.MES = @Mes" +
                                                                                                        " AND A12.CODVENDES < 500" +
                                                                                                        " AND A12.MOVTO = @Movimento" +
                                                                                                        " AND A12.CHAPA IN (SELECT CHAPA FROM AFPAI07 WHERE CODEMP = A12.CODEMP AND CODFIRMA = A12.CODFIRMA AND ANO = A12.ANO AND MES = A12.MES AND PrevidenciaComplementar = 1)" +
                                                                                                        " GROUP BY A9.CHAPA," +
                                                                                                        " A9.CPF," +
                                                                                                        " A12.ANO," +
                                                                                                        " A12.MES",
                                                                                                        New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento},
                                                                                                        buffered:=True).ToList()
            ' The second block repeats the grouping of the first and rounds the rated sum to two
            ' places. A VALVENDES total of 3456.78 gives 3456.78 times 0.02 = 69.1356, stored as
            ' 69.14 by ROUND(…, 2). The 0.02 factor and the literal Percentual '00200' are written
            ' separately, so changing the rate means editing both. Natureza is 'D' here, against
            ' 'V' on the salary line, and the rubric code and name are fixed literals in each
            ' query.
            objlist.AddRange(objList002)


            ' If the second query throws after the first succeeded, the lines already added are
            ' discarded and the Catch returns Nothing. The caller therefore gets both blocks or
            ' none, never one block alone.
            Return objlist

        Catch ex As Exception
            ' Same handling as in Pessoas: a message box, then Nothing. Callers must tell this
            ' apart from an empty list, which means no AFPAI12 entry matched the filters.
            MsgBox("Erro ao verificar os Servidores!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    'FIM - LISTAR OS SERVIDORES


    'LISTAR OS DEPENDENTES


    Public Function PessoasDependente(dtIni As String, dtFim As String) As List(Of PrevidenciaComplementar)
        ' PessoasDependente takes dtIni and dtFim as strings and passes them as parameters
        ' compared against a DATETIME, so they must be in a form the database server can convert.
        ' BETWEEN makes the range inclusive at both ends. Employer and firm still come from
        ' [Shared], while [Shared].Ano, [Shared].Mes and [Shared].Movimento play no part in this
        ' query.
        Try

            ' The query works in three layers. The inner TB groups AFPAI08 by CHAPA, the
            ' employee's CPF and the dependent CODIGO, keeping the latest ANO among rows whose
            ' year-month lies in the range. That date is built as year-month-01 without padding,
            ' so month 3 becomes '-3-01'. TB1 then adds MES as the highest month recorded for that
            ' dependent in that year; this lookup is filtered by year, employer and firm but not
            ' by the date range. Finally, the AFPAI08 row for that year and month supplies the
            ' dependent's own data.
            Dim objList As List(Of PrevidenciaComplementar) = banco.Query(Of PrevidenciaComplementar)("SELECT TB1.*," +
                                                                                                          " A8.NOMDEP AS Nome," +
                                                                                                          " A8.CPF," +
                                                                                                          " A9.DTNASC AS DataNascimentoSegurado," +
                                                                                                          " A8.DTNASC AS DataNascimento," +
                                                                                                          " CASE A8.DepDefFis WHEN 'N' THEN 1 WHEN 'S' THEN 3 END AS Capacidade," +
                                                                                                          " CASE A8.SEXO WHEN 'F' THEN 2 WHEN 'M' THEN 1 END AS Sexo," +
                                                                                                          " CASE A8.DEPDEFFIS WHEN 'S' THEN 1 ELSE 0 END AS Deficiente," +
                                                                                                          " CASE A8.TipoDependente" +
                                                                                                          " WHEN 1 THEN 1" +
                                                                                                          " WHEN 2 THEN 2" +
                                                                                                          " WHEN 3 THEN 3" +
                                                                                                          " WHEN 4 THEN 3" +
                                                                                                          " WHEN 6 THEN 8" +
                                                                                                          " WHEN 7 THEN 8" +
                                                                                                          " WHEN 9 THEN 5" +
                                                                                                          " WHEN 10 THEN 10" +
                                                                                                          " WHEN 11 THEN 10" +
                                                                                                          " WHEN 12 THEN 11" +
                                                                                                          " ELSE 99" +
                                                                                                          " END AS TipoDependente" +
                                                                                                          " FROM" +
                                                                                                          " (" +
                                                                                                          " SELECT *," +
                                                                                                          " (" +
                                                                                                          " SELECT MAX (A.MES)" +
                                                                                                          " FROM AFPAI08 A" +
                                                                                                          " WHERE A.CHAPA = TB.Codigo" +
                                                                                                          " AND A.CODIGO = TB.CodigoDependente" +
                                                                                                          " AND A.ANO = TB.ANO" +
                                                                                                          " AND A.CODEMP = @Empresa AND A.CODFIRMA = @Firma" +
                                                                                                          " ) AS MES" +
                                                                                                          " FROM" +
                                                                                                          " (" +
                                                                                                          " SELECT A8.CHAPA AS Codigo" +
                                                                                                          " , MAX (A8.ANO) AS ANO" +
                                                                                                          " , A9.CPF AS CPFSegurado" +
                                                                                                          " , A8.CODIGO AS CodigoDependente" +
                                                                                                          " FROM AFPAI08 A8" +
                                                                                                          " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP" +
                                                                                                          " AND A9.CODFIRMA = A8.CODFIRMA" +
                                                                                                          " AND A9.CHAPA = A8.CHAPA" +
                                                                                                          " WHERE A8.CODEMP = @Empresa" +
                                                                                                          " AND A8.CODFIRMA = @Firma" +
                                                                                                          " AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A8.ANO) + '-' + CONVERT (VARCHAR(4), A8.MES) + '-01' ) BETWEEN @DtIni AND @DtFim" +
                                                                                                          " GROUP BY A8.CHAPA" +
                                                                                                          " , A9.CPF" +
                                                                                                          " , A8.CODIGO" +
                                                                                                          " ) AS TB" +
                                                                                                          " ) AS TB1" +
                                                                                                          " LEFT JOIN AFPAI08 A8 ON A8.ANO = TB1.ANO" +
                                                                                                          " AND A8.MES = TB1.MES" +
                                                                                                          " AND A8.CHAPA = TB1.Codigo" +
                                                                                                          " AND A8.CODIGO = TB1.CodigoDependente" +
                                                                                                          " AND A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma" +
                                                                                                          " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP" +
                                                                                                          " AND A9.CODFIRMA = A8.CODFIRMA" +
                                                                                                          " AND A9.CHAPA = A8.CHAPA  " +
                                                                                                          " WHERE A8.TipoDependente IS NOT NULL" +
                                                                                                          " AND A8.TipoDependente IS NOT NULL" +
                                                                                                          " AND A8.DepDefFis IS NOT NULL" +
                                                                                                          " AND A8.DTNASC IS NOT NULL" +
                                                                                                          " AND (A8.CPF IS NOT NULL AND A8.CPF <> '')" +
                                                                                                          " AND A8.SEXO <> ''" +
                                                                                                          " ORDER BY TB1.ANO DESC, TB1.MES DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .DtIni = dtIni, .DtFim = dtFim}, buffered:=True).ToList()

            ' A dependent is kept only when its chosen snapshot exists and has TipoDependente,
            ' DepDefFis, DTNASC, a non-empty CPF and a non-empty SEXO. A NULL SEXO also fails the
            ' <> '' test. DepDefFis N/S gives Capacidade 1/3 and Deficiente 0/1, and SEXO M/F
            ' gives 1/2. TipoDependente 1, 2, 3, 4, 6, 7, 9, 10, 11, 12 become 1, 2, 3, 3, 8, 8,
            ' 5, 10, 10, 11, and any other type, such as 5 or 8, becomes 99. Rows come newest year
            ' and month first, and DataNascimentoSegurado is the employee's birth date.
            Return objList

        Catch ex As Exception
            ' Errors are handled as in the other two methods: a message box naming the dependents,
            ' then Nothing. An empty list means instead that no dependent passed the range and the
            ' filters.
            MsgBox("Erro ao verificar os Dependentes!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    'FIM - LISTAR OS DEPENDENTES

End Class

Imports DevExpress.XtraEditors
Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary>
''' Data access for the pension-fund export, scoped to the current [Shared].Empresa and
''' [Shared].Firma. No method here throws: a failure comes back as Nothing, False or 0, and some
''' methods also show a message box first.
''' </summary>
Public Class FourPrevBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the FourPrev row with the highest ID. Only ID, the start and end month and year, and
    ''' Destino are selected, so MAQUINA, USUARIO and DATAHORA are never filled. IDs rise with each
    ''' Insert and Update never changes them, so this is the most recently inserted row even when an
    ''' older row was updated later.
    ''' </summary>
    Public Function GetLast() As FourPrev
        ' The SQL has no row limit. Dapper's buffered Query therefore reads every FourPrev row
        ' into a list before FirstOrDefault keeps the first, so the read grows with the table.
        Try

            ' The highest ID comes first. FirstOrDefault gives Nothing on an empty table.
            Dim Prev As FourPrev = banco.Query(Of FourPrev)(
                "SELECT ID, MesInicial, AnoInicial, MesFinal, AnoFinal, Destino FROM FourPrev " & _
                "ORDER BY ID DESC ").FirstOrDefault

            Return Prev
        Catch ex As Exception
            ' After the message, the caller receives Nothing, the same as for an empty table.
            MsgBox("Erro ao carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

#Region "Table level"

    ''' <summary>
    ''' Works as an existence probe for FourPrev, for use before CreateTablePrev. The query runs
    ''' against the table name and the count never reaches the caller, so an empty table and a
    ''' filled one both return True.
    ''' </summary>
    Public Function VerificaTabelaPrev() As Boolean
        Try

            ' The count is discarded. True only means the query ran, so a missing table and a
            ' connection failure both give False.
            Dim Total As Integer = banco.Query(Of Integer)(
                    "SELECT COUNT(*) FROM FourPrev").FirstOrDefault

            ' Reached only when the SELECT succeeded, which needs both a working connection and an
            ' existing table.
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds FourPrev with an ID numbered from 1 in steps of 1 as the primary key, the four period
    ''' columns, a Destino of up to 200 characters, and the audit columns that Insert and Update
    ''' write. A False result cannot tell an existing table from a broken connection. Only a True
    ''' from VerificaTabelaPrev shows that the table is present.
    ''' </summary>
    Public Function CreateTablePrev() As Boolean
        Try
            ' MAQUINA and USUARIO are NOT NULL, so every insert must supply them, as Insert does.
            ' Any error, including an existing table, returns False.
            banco.Execute(
                "CREATE TABLE FourPrev ( " & _
                "ID INT NOT NULL IDENTITY (1, 1), " & _
                "MesInicial INT, " & _
                "AnoInicial INT, " & _
                "MesFinal INT, " & _
                "AnoFinal INT, " & _
                "Destino nvarchar (200), " & _
                "MAQUINA VARCHAR (50) NOT NULL, " & _
                "USUARIO VARCHAR (50) NOT NULL, " & _
                "DATAHORA datetime PRIMARY KEY (ID))")

            ' The new table is empty, so GetLast returns Nothing until the first Insert succeeds.
            Return True
        Catch ex As Exception
            ' No message box is shown here; the caller sees only False.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Tests whether a FourPrev row with this ID exists and returns 1 or 0 rather than a Boolean.
    ''' Because 0 also stands for a failed query, code that chooses between Insert and Update on
    ''' this value would take Insert after a connection error.
    ''' </summary>
    Public Function VerificaCodigo(Id As Integer) As Integer
        Try
            ' ID is the primary key, so the count is 0 or 1. A failed query also gives 0.
            Dim total As Integer = banco.Query(Of Integer)(
                    "SELECT COUNT(*) FROM FourPrev WHERE ID = @ID", New With {Id}).SingleOrDefault

            ' COUNT(*) without GROUP BY yields exactly one row, so SingleOrDefault always has a
            ' single value to return.
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

#Region "Manager"

    ''' <summary>
    ''' Saves the period and Destino from Prev as a new row, stamped with this computer's name,
    ''' [Shared].Usuario and the local time. The generated ID is not read back, so Prev.ID keeps
    ''' whatever value it had. GetLast is how the new row, with its ID, can be read afterwards.
    ''' </summary>
    Public Function Insert(Prev As FourPrev) As Boolean
        Try
            ' The timestamp comes from the client clock and is sent as text for the server to
            ' convert.
            Dim Data As String = DateAndTime.Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The FourPrev properties supply @MesInicial through @Destino. The machine, user and
            ' time are added under separate names.
            Dim Parametros As New DynamicParameters(Prev)
            ' Environment.MachineName gives this computer's NetBIOS name, which fills the NOT NULL
            ' MAQUINA column.
            Parametros.Add("MaquinaAtual", Environment.MachineName)
            ' If [Shared].Usuario is Nothing, Dapper sends NULL, the NOT NULL USUARIO column
            ' rejects it, and Insert returns False.
            Parametros.Add("UsuarioAtual", [Shared].Usuario)
            ' The text carries no zone offset and no fractional seconds, so DATAHORA stores the
            ' client's local time cut to the whole second. For example, 14 hours, 5 minutes and
            ' 9.7 seconds is sent with the time part T14:05:09.
            Parametros.Add("DataHoraAtual", Data)
            ' ID is left out because the table generates it.
            banco.Execute(
                    "INSERT INTO FourPrev ( MesInicial, AnoInicial, MesFinal, AnoFinal, Destino, MAQUINA, USUARIO, DATAHORA ) " & _
                    "VALUES ( @MesInicial, @AnoInicial, @MesFinal, @AnoFinal, @Destino, @MaquinaAtual, @UsuarioAtual, @DataHoraAtual )", Parametros)
            ' True only says that no exception was raised; the affected-row count from Execute is
            ' not checked.
            Return True
        Catch ex As Exception
            ' Any failure, including a NULL user name or a missing table, returns False with no
            ' message box, unlike GetLast.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the period, Destino and audit columns of the row whose ID equals Prev.ID, so Prev
    ''' must carry a real ID, for example one from a FourPrev returned by GetLast. A Prev with ID 0
    ''' matches nothing, because the table's numbering starts at 1, yet the call still returns True.
    ''' </summary>
    Public Function Update(Prev As FourPrev) As Boolean
        Try
            ' Same text form as Insert. In a custom format ':' is the culture's time separator,
            ' and InvariantCulture keeps it as ':' whatever the computer's regional settings.
            Dim Data As String = DateAndTime.Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Because the parameters are built from Prev, they include Prev.ID as @ID for the
            ' WHERE clause, alongside the period fields and Destino.
            Dim Parametros As New DynamicParameters(Prev)
            Parametros.Add("MaquinaAtual", Environment.MachineName)
            Parametros.Add("UsuarioAtual", [Shared].Usuario)
            Parametros.Add("DataHoraAtual", Data)
            ' Matches on Prev.ID and ignores the affected-row count, so an ID with no row still
            ' returns True. Machine, user and time are overwritten with the updating session's
            ' values.
            banco.Execute(
                    "UPDATE FourPrev " & _
                    "SET MesInicial = @MesInicial, AnoInicial = @AnoInicial, MesFinal = @MesFinal, AnoFinal = @AnoFinal, Destino = @Destino, USUARIO = @UsuarioAtual, MAQUINA = @MaquinaAtual, DATAHORA = @DataHoraAtual " & _
                    "WHERE ID = @ID", Parametros)

            Return True
        Catch ex As Exception
            ' Failures return False without a message, as in Insert.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists people with an A7 row in the period, skipping anyone with a PensaoJudicial value or no
    ''' birth date. The period is passed twice: as year/month numbers for the A7 join, and as
    ''' DataInicial/DataFinal for the dismissal test. Callers must give the same range in both
    ''' forms. After a message box, returns Nothing when the query fails.
    ''' </summary>
    Public Function Pessoas(DataInicial As String, DataFinal As String, anoInicial As Integer, anoFinal As Integer, mesInicial As Integer, mesFinal As Integer)
        ' An A7 row is kept when ATIVID is anything other than 1. With ATIVID 1, it is kept only
        ' when the dismissal month lies in the range, because DTDEMISSAO is reduced to the first
        ' day of its month. With DataInicial at the first day of month 1 and DataFinal at the last
        ' day of month 12 of year 2023, a dismissal in month 5 of 2023 is kept and one in month 12
        ' of 2022 is dropped. A NULL ATIVID, or ATIVID 1 with no DTDEMISSAO, makes both tests
        ' unknown, so the row is dropped. In the mappings, unlisted source codes give NULL, except
        ' TipoMovimento, which falls back to 1.
        Try

            ' Builds the lower bound as yyyyMM to match the packed A7 key: year 2023 and month 3
            ' give "202303". Without the two-digit month, March would give "20233", which compares
            ' below every real key.
            Dim DtIni As String = anoInicial & mesInicial.ToString("00")
            ' The upper bound is built the same way and is inclusive, so 2023/1 to 2023/12 covers
            ' 202301 through 202312.
            Dim DtFini As String = anoFinal & mesFinal.ToString("00")

            ' A7 rows join only when their year and month, packed as yyyyMM, lie between DtIni and
            ' DtFini inclusive. Month 3 of 2023 becomes '2023' + RIGHT('03', 2), which is 202303.
            Dim ListaPessoas As List(Of PessoasPrev) = banco.Query(Of PessoasPrev)(
                "SELECT DISTINCT A9.CHAPA AS Codigo, " &
                    "A9.NOME, " &
                    "A9.TipoInscricao, " &
                    "T.TipoEntidade, " &
                    "A7.TIPMOVTO, " &
                    "A7.Secao, " &
                    "CASE " &
                    "A7.TIPMOVTO WHEN 1 THEN 1 WHEN 2 THEN 1 WHEN 6 THEN 11 WHEN 7 THEN 6 WHEN 8 THEN 14 WHEN 9 THEN 8 WHEN 11 THEN 14 WHEN 13 THEN 14 WHEN 17 THEN 8 WHEN 18 THEN 7 WHEN 19 THEN 9 WHEN 20 THEN 14 WHEN 21 THEN 10 WHEN 22 THEN 14 WHEN 23 THEN 6 WHEN 24 THEN 8 ELSE 1 END AS TipoMovimento, " &
                    "A7.FUNCDESCR, " &
                    "A7.DtaAdmissao AS DataAdmissao, " &
                    "CASE " &
                    "A9.SEXO WHEN 'M' THEN 1 WHEN 'F' THEN 2 " &
                    "END AS Sexo, " &
                    "CASE " &
                    "A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'V' THEN 4 WHEN 'D' THEN 6 WHEN 'I' THEN 5 WHEN 'M' THEN 3 WHEN 'E' THEN 6 " &
                    "END AS EstadoCivil, " &
                    "CASE " &
                    "A9.INSTRAIS WHEN 1 THEN 1 WHEN 2 THEN 3 WHEN 3 THEN 3 WHEN 4 THEN 3 WHEN 5 THEN 4 WHEN 6 THEN 5 WHEN 7 THEN 6 WHEN 8 THEN 7 WHEN 9 THEN 8 WHEN 10 THEN 10 WHEN 11 THEN 11 WHEN 12 THEN 6 WHEN 13 THEN 90 WHEN 14 THEN 9 ELSE '' " &
                    "END AS Escolaridade, " &
                    "A9.CPF, " &
                    "A9.RG AS NumeroRG, " &
                    "A9.RGOrgao AS OrgaoExpRG, " &
                    "A9.RGDtExp AS DataExpedicaoRG, " &
                    "A9.PIS AS NIS, " &
                    "A9.NTitulo AS NumTituloEleitoral, " &
                    "A9.ZTitulo AS ZonaEleitoral, " &
                    "A9.STitulo AS SecaoTituloEleitoral, " &
                    "A9.NROPROF AS NumeroCTPS, " &
                    "A9.SERIEPROF AS SerieCTPS, " &
                    "A9.DTNASC AS DataNascimento, " &
                    "A9.Naturalidade, " &
                    "A9.PaisNascimento AS Nacionalidade, " &
                    "A9.NomePai, " &
                    "A9.NomeMae, " &
                    "A9.CEP + A9.EXT_CEP AS CEP, " &
                    "A9.ENDERECO, " &
                    "A9.Numero, " &
                    "A9.BAIRRO, " &
                    "A9.Complemento, " &
                    "C.CodigoIBGECidade AS CIDADE, " &
                    "E4.CodigoIBGEestado AS UF, " &
                    "A9.DDD AS DDDTelefone, " &
                    "A9.TELEFONE, " &
                    "A9.celddd AS DDDCelular, " &
                    "A9.CelFone AS Celular, " &
                    "A9.email, " &
                    "CASE " &
                    "A9.CodigoPais WHEN 105 THEN 76 " &
                    "END AS PaisNacionalidade, " &
                    "CASE " &
                    "A9.TipoLogradouro WHEN 'AL' THEN 4 WHEN 'AV' THEN 8 WHEN 'EST' THEN 31 WHEN 'PC' THEN 65 WHEN 'Q' THEN 77 WHEN 'R' THEN 81 WHEN 'ROD' THEN 90 WHEN 'TV' THEN 100 WHEN 'VL' THEN 104 " &
                    "END AS TipoLogradouro " &
                "FROM AFPAI09 A9 " &
                "INNER JOIN AFPAI07 A7 " &
                    "ON A7.CODEMP = A9.CODEMP " &
                    "AND A7.CODFIRMA = A9.CODFIRMA " &
                    "AND A7.CHAPA = A9.CHAPA " &
                    "AND CONVERT ( INTEGER, CONVERT (VARCHAR, A7.ANO) + RIGHT ('0' + CONVERT (VARCHAR, A7.MES), 2)) >= " & DtIni &
                    " AND CONVERT ( INTEGER, CONVERT (VARCHAR, A7.ANO) + RIGHT ('0' + CONVERT (VARCHAR, A7.MES), 2)) <= " & DtFini &
                " LEFT JOIN TbAudesp T " &
                    "ON T.CodEmp = A9.CODEMP " &
                    "AND T.CodFirma = A9.CODFIRMA " &
                "LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E " &
                    "ON E.Estado = A9.UFPROF " &
                "LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E1 " &
                    "ON E1.Estado = A9.UFDNI " &
                "LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E2 " &
                    "ON E2.Estado = A9.UFCNH " &
                "LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E3 " &
                    "ON E3.Estado = A9.ufNaturalidade " &
                "LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E4 " &
                    "ON E4.Estado = A9.UF " &
                "LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C " &
                    "ON C.CIDADE = A9.CIDADE " &
                "WHERE ( A9.PensaoJudicial IS NULL " &
                    "OR A9.PensaoJudicial = '' ) " &
                "AND A9.CODEMP = @Empresa " &
                "AND A9.CODFIRMA = @Firma " &
                "AND A9.DTNASC IS NOT NULL " &
                "AND ((A7.ATIVID <> 1) OR ( A7.ATIVID = 1 " &
                "AND ( CONVERT ( DATETIME, CONVERT ( VARCHAR (4), " &
                "YEAR (A7.DTDEMISSAO)) + '-' + " &
                "CONVERT ( VARCHAR (4), " &
                "MONTH (A7.DTDEMISSAO)) + '-01' ) " &
                "BETWEEN @DataInicial " &
                "AND @DataFinal ))) " &
                "ORDER BY A9.CHAPA DESC", New With {[Shared].Empresa, [Shared].Firma, DataInicial, DataFinal}, commandTimeout:=999999).ToList

            ' The function has no As clause, so this List(Of PessoasPrev) reaches callers typed as
            ' Object. DISTINCT runs over every selected column. Several months in the range with
            ' different TIPMOVTO, Secao, FUNCDESCR or admission dates therefore give several rows
            ' for the same Codigo, in descending Codigo order. A city name matched by more than
            ' one CidadeIBGE row multiplies rows as well.
            Return ListaPessoas

        Catch ex As Exception
            ' Reached on any error. commandTimeout is counted in seconds, so 999999 lets the query
            ' run about 11.5 days before Dapper's command times out.
            MsgBox("Erro ao verificar os Servidores!", vbInformation)
            ' Nothing means the query failed. An empty list means it ran and found no one.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads one person's AFPAI09 record for the current Empresa and Firma by CHAPA. The untyped
    ''' Query returns Dapper dynamic rows, so callers read fields by alias, such as NOME or
    ''' NumeroCTPS, and a misspelt alias only fails at run time. The function has no As clause, so
    ''' the result is typed as Object.
    ''' </summary>
    Public Function VerificaPessoasPrev(codigo As String)
        ' Unlike Pessoas, there is no A7 join and no birth-date test, so the record comes back
        ' whether or not the person has pay rows. CEP, CIDADE and UF are also the raw AFPAI09
        ' values, not IBGE codes.
        Try
            ' These CASE mappings are not the same as those in Pessoas, so edit each one on its
            ' own. Returns Nothing when no row matches or the query fails, with no message.
            Dim PessoasPrev As Object = banco.Query(
                "SELECT A9.NOME, " &
                            "CASE " &
                                "A9.SEXO WHEN 'M' THEN 1 WHEN 'F' THEN 2 " &
                            "END AS Sexo, " &
                            "CASE " &
                                "A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'V' THEN 3 WHEN 'D' THEN 4 WHEN 'I' THEN 5 WHEN 'M' THEN 6 WHEN 'E' THEN 4 " &
                            "END AS EstadoCivil, " &
                            "CASE " &
                                "A9.COR WHEN '2' THEN 1 WHEN '4' THEN 2 WHEN '8' THEN 3 WHEN '6' THEN 4 WHEN '0' THEN 5 ELSE '' " &
                            "END AS COR, " &
                            "CASE A9.DEFICIENTE WHEN '1' THEN 1 WHEN '2' THEN 0 END AS DEFICIENTE, " &
                            "A9.CPF, " &
                            "A9.RG AS NumeroRG, " &
                            "A9.RGOrgao AS OrgaoExpRG, " &
                            "A9.RGDtExp AS DataExpedicaoRG, " &
                            "A9.PIS AS NIS, " &
                            "A9.Reservista AS NumCertReservista, " &
                            "A9.NTitulo AS NumTituloEleitoral, " &
                            "A9.ZTitulo AS ZonaEleitoral, " &
                            "A9.STitulo AS SecaoTituloEleitoral, " &
                            "A9.NrDNI AS NumDocNacIdentidade, " &
                            "A9.OrgaoDNI AS OrgaoEmissorDNI, " &
                            "A9.UFDNI, " &
                            "A9.DtExpedicaoDNI AS DataEmissaoDNI, " &
                            "A9.NROPROF AS NumeroCTPS, " &
                            "A9.SERIEPROF AS SerieCTPS, " &
                            "A9.UFPROF AS UFCTPS, " &
                            "A9.CNHNumero AS NumeroCNH, " &
                            "A9.OrgaoCNH AS OrgaoEmissorCNH, " &
                            "A9.UFCNH, " &
                            "A9.DtExpedicaoCNH AS DataEmissaoCNH, " &
                            "A9.CNHValidade AS DataValidadeCNH, " &
                            "A9.CNHCategoria AS CategoriaCNH, " &
                            "A9.DTNASC AS DataNascimento, " &
                            "A9.CodigoCidadeNaturalidade AS CidadeNascimento, " &
                            "A9.ufNaturalidade AS UFNascimento, " &
                            "A9.NomePai, " &
                            "A9.NomeMae, " &
                            "A9.CEP, " &
                            "A9.ENDERECO, " &
                            "A9.Numero, " &
                            "A9.BAIRRO, " &
                            "A9.Complemento, " &
                            "A9.CIDADE, " &
                            "A9.UF, " &
                            "A9.DDD AS DDDTelefone, " &
                            "A9.TELEFONE, " &
                            "A9.celddd AS DDDCelular, " &
                            "A9.CelFone AS Celular, " &
                            "A9.email, " &
                            "CASE " &
                                "A9.CodigoPais WHEN 105 THEN 76 " &
                            "END AS PaisNacionalidade, " &
                            "CASE " &
                            "A9.TipoLogradouro WHEN 'AL' THEN 4 WHEN 'AV' THEN 8 WHEN 'EST' THEN 31 WHEN 'PC' THEN 65 WHEN 'Q' THEN 77 WHEN 'R' THEN 81 WHEN 'ROD' THEN 90 WHEN 'TV' THEN 100 WHEN 'VL' THEN 104 " &
                            "END AS TipoLogradouro " &
                "FROM AFPAI09 A9 " &
                "WHERE A9.CODEMP = @Empresa " &
                    "AND A9.CODFIRMA = @Firma " &
                    "AND A9.CHAPA = @Codigo " &
                "ORDER BY A9.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, codigo}).FirstOrDefault

            ' Every matching row has the same CHAPA, so the ORDER BY does not decide which row
            ' FirstOrDefault keeps.
            Return PessoasPrev

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every AFPAI12 pay line with VALVENDES above zero for one Ano, Mes and Movimento. Only
    ''' A7 rows with TIPOPREV 2, a non-zero CGFUNCAO, a birth date and no PensaoJudicial count.
    ''' DataPosseCargo is the TrabalhadorAdmissao posse date when there is one, otherwise the A7
    ''' admission date. Returns Nothing after a message box on failure.
    ''' </summary>
    Public Function ComposicaoContribuicaoMensal(Ano As Integer, Mes As Integer, Movimento As Integer)
        ' DISTINCT runs over every selected column, so two pay lines for the same person and event
        ' with the same reference and value collapse into one. Each line also needs an A7 row and
        ' an AFPAI02 row for its own Ano and Mes, and an AFPAI03 event in that month; a line
        ' missing any of these drops out. When TrabalhadorAdmissao holds several rows for one
        ' CHAPA, a line appears once per distinct DataPosse.
        Try

            ' TA is a LEFT JOIN, but the TipoEntidade test drops people whose firm has no TbAudesp
            ' row, because NULL passes neither = 3 nor <> 3. With TipoEntidade 3, only TIPMOVTO 1,
            ' 2, 6, 11 and 22 are kept.
            Dim Composicoes As List(Of ComposicaoContribuicoesPrev) = banco.Query(Of ComposicaoContribuicoesPrev)(
                "SELECT DISTINCT A12.Chapa AS CodigoVinculo, " &
                    "A2.CGC AS CNPJEntidade, " &
                    "A9.NOME, " &
                    "A7.CGFUNCAO AS CodigoCargo, " &
                    "ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, " &
                    "A12.ANO AS Exercicio, " &
                    "A12.MES, " &
                    "A3.CODVENDES AS Evento, " &
                    "A3.DESRES AS DescricaoEvento, " &
                    "CASE A3.incrpps WHEN 'S' THEN 1 ELSE 0 END AS FourPrev, " &
                    "A12.HVENDES AS Referencia, " &
                    "A12.VALVENDES AS Valor, " &
                    "A9.CPF, " &
                    "A9.DTNASC AS DataNascimento " &
                "FROM AFPAI12 A12 " &
                "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                "LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA " &
                "LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " &
                "INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES " &
                "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES " &
                "WHERE A12.CODEMP = @Empresa " &
                "AND A12.CODFIRMA = @Firma " &
                "AND A12.MOVTO = @Movimento " &
                "AND A7.TIPOPREV = 2 " &
                "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') " &
                "AND A9.DTNASC IS NOT NULL " &
                "AND A7.ANO = @Ano " &
                "AND A7.mes = @Mes " &
                "AND A12.VALVENDES > 0 " &
                "AND A7.CGFUNCAO IS NOT NULL " &
                "AND A7.CGFUNCAO <> 0 " &
                "AND (( TA.TipoEntidade = 3 AND ( A7.TIPMOVTO = 1 OR A7.TIPMOVTO = 2 OR A7.TIPMOVTO = 6 OR A7.TIPMOVTO = 11 OR A7.TIPMOVTO = 22 )) OR (TA.TipoEntidade <> 3)) " &
                "ORDER BY A12.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, Movimento}).ToList

            ' On success the list is empty when no line qualifies, and Nothing is reserved for
            ' failures. The function has no As clause, so the List(Of ComposicaoContribuicoesPrev)
            ' reaches callers typed as Object.
            Return Composicoes
        Catch ex As Exception
            ' MsgBox is modal, so this call waits until the user closes the message before Nothing
            ' is returned.
            MsgBox("Erro ao verificar as Composições das Contribuições Mensal!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns line-level rows in the same shape as ComposicaoContribuicaoMensal, taken from the
    ''' AFPAI16 lines that its error message calls Décimo Terceiro. Here the incrpps flag comes back
    ''' under the alias RPPS, not FourPrev as in the monthly query, which matters to any code that
    ''' reads that column by name.
    ''' </summary>
    Public Function ComposicaoContribuicao13(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            ' Same joins and filters as ComposicaoContribuicaoMensal, read from AFPAI16. The three
            ' Composicao queries need to change together.
            Dim Composicoes As List(Of ComposicaoContribuicoesPrev) = banco.Query(Of ComposicaoContribuicoesPrev)(
                "SELECT DISTINCT A16.Chapa AS CodigoVinculo, " &
                    "A2.CGC AS CNPJEntidade, " &
                    "A9.NOME, " &
                    "A7.CGFUNCAO AS CodigoCargo, " &
                    "ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, " &
                    "A16.ANO AS Exercicio, " &
                    "A16.MES, " &
                    "A3.CODVENDES AS Evento, " &
                    "A3.DESRES AS DescricaoEvento, " &
                    "CASE A3.incrpps WHEN 'S' THEN 1 ELSE 0 END AS RPPS, " &
                    "A16.HVENDES AS Referencia, " &
                    "A16.VALVENDES AS Valor, " &
                    "A9.CPF, " &
                    "A9.DTNASC AS DataNascimento " &
                "FROM AFPAI16 A16 " &
                "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                "LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA " &
                "LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " &
                "INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES " &
                "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES " &
                "WHERE A16.CODEMP = @Empresa " &
                "AND A16.CODFIRMA = @Firma " &
                "AND A16.MOVTO = @Movimento " &
                "AND A7.TIPOPREV = 2 " &
                "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') " &
                "AND A9.DTNASC IS NOT NULL " &
                "AND A7.ANO = @Ano " &
                "AND A7.mes = @Mes " &
                "AND A16.VALVENDES > 0 " &
                "AND A7.CGFUNCAO IS NOT NULL " &
                "AND A7.CGFUNCAO <> 0 " &
                "AND (( TA.TipoEntidade = 3 AND ( A7.TIPMOVTO = 1 OR A7.TIPMOVTO = 2 OR A7.TIPMOVTO = 6 OR A7.TIPMOVTO = 11 OR A7.TIPMOVTO = 22 )) OR (TA.TipoEntidade <> 3)) " &
                "ORDER BY A16.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, Movimento}).ToList

            Return Composicoes
        Catch ex As Exception
            MsgBox("Erro ao verificar as Composições das Contribuições dos Décimo Terceiro!", vbInformation)
            ' Nothing comes back after the message. An empty list instead means no AFPAI16 line
            ' qualified.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the same line-level rows from the AFPAI20 lines that its error message calls
    ''' Rescisão. As in the AFPAI16 query, the incrpps flag is aliased RPPS.
    ''' </summary>
    Public Function ComposicaoContribuicaoRescisao(Ano As Integer, Mes As Integer, Movimento As Integer)
        ' The A7 row must still match the line's own Ano and Mes, so lines from other months never
        ' join, and the TipoEntidade test drops people whose firm has no TbAudesp row.
        Try
            ' Same joins and filters as ComposicaoContribuicaoMensal, read from AFPAI20.
            Dim Composicoes As List(Of ComposicaoContribuicoesPrev) = banco.Query(Of ComposicaoContribuicoesPrev)(
                "SELECT DISTINCT A20.Chapa AS CodigoVinculo, " &
                    "A2.CGC AS CNPJEntidade, " &
                    "A9.NOME, " &
                    "A7.CGFUNCAO AS CodigoCargo, " &
                    "ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, " &
                    "A20.ANO AS Exercicio, " &
                    "A20.MES, " &
                    "A3.CODVENDES AS Evento, " &
                    "A3.DESRES AS DescricaoEvento, " &
                    "CASE A3.incrpps WHEN 'S' THEN 1 ELSE 0 END AS RPPS, " &
                    "A20.HVENDES AS Referencia, " &
                    "A20.VALVENDES AS Valor, " &
                    "A9.CPF, " &
                    "A9.DTNASC AS DataNascimento " &
                "FROM AFPAI20 A20 " &
                "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                "LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA " &
                "LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " &
                "INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES " &
                "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP AND A3.CODFIRMA = A20.CODFIRMA AND A3.ANO = A20.ANO AND A3.MES = A20.MES AND A3.CODVENDES = A20.CODVENDES " &
                "WHERE A20.CODEMP = @Empresa " &
                "AND A20.CODFIRMA = @Firma " &
                "AND A20.MOVTO = @Movimento " &
                "AND A7.TIPOPREV = 2 " &
                "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') " &
                "AND A9.DTNASC IS NOT NULL " &
                "AND A7.ANO = @Ano " &
                "AND A7.mes = @Mes " &
                "AND A20.VALVENDES > 0 " &
                "AND A7.CGFUNCAO IS NOT NULL " &
                "AND A7.CGFUNCAO <> 0 " &
                "AND (( TA.TipoEntidade = 3 AND ( A7.TIPMOVTO = 1 OR A7.TIPMOVTO = 2 OR A7.TIPMOVTO = 6 OR A7.TIPMOVTO = 11 OR A7.TIPMOVTO = 22 )) OR (TA.TipoEntidade <> 3)) " &
                "ORDER BY A20.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, Ano, Mes, Movimento}).ToList

            Return Composicoes
        Catch ex As Exception
            MsgBox("Erro ao verificar as Composições das Contribuições da Rescisão!", vbInformation)
            ' Nothing after the message; an empty list when no AFPAI20 line qualifies.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists each person with AFPAI12 lines for one Ano, Mes and Movimento, with the entity CNPJ,
    ''' TipoEntidade, TIPMOVTO, cargo and posse date. No line columns are selected, so several lines
    ''' collapse to one row per person. The amounts are read separately: VerificaRemuneracaoMensal
    ''' and VerificaValoresMensal take the same Ano, Mes and Movimento plus a CodigoSegurado such as
    ''' the ones listed here.
    ''' </summary>
    Public Function ContribuicoesMensal(Ano As Integer, Mes As Integer, Movimento As Integer)
        ' Ano and Mes are Integers written into the SQL text, so Ano 2023 and Mes 3 give A7.ANO =
        ' 2023 AND A7.mes = 3. Empresa, Firma and Movimento go as parameters. With TipoEntidade 3,
        ' only TIPMOVTO 11 and 13 are excluded, where the Composicao queries keep only 1, 2, 6, 11
        ' and 22. A TIPMOVTO 7 person is therefore listed here but has no composition lines, and a
        ' TIPMOVTO 11 person is the reverse. A NULL TipoEntidade drops the row, and under
        ' TipoEntidade 3 so does a NULL TIPMOVTO.
        Try
            ' Returns one row per person, not per line, and applies no VALVENDES test. A person is
            ' listed even when all their lines are zero.
            Dim Contribuicoes As List(Of ContribuicoesPrev) = banco.Query(Of ContribuicoesPrev)(
                "SELECT DISTINCT A12.Chapa AS CodigoSegurado, " &
                    "A2.CGC AS CNPJEntidade, " &
                    "A9.NOME, " &
                    "TA.TipoEntidade, " &
                    "A7.TIPMOVTO, " &
                    "A7.CGFUNCAO AS CodigoCargo, " &
                    "ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, " &
                    "A12.ANO AS Exercicio, " &
                    "A12.MES, " &
                    "A9.CPF, " &
                    "A9.DTNASC AS DataNascimento " &
                "FROM AFPAI12 A12 " &
                "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA " &
                "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                "LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA " &
                "LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " &
                "INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES " &
                "WHERE A12.CODEMP = @Empresa " &
                    "AND A12.CODFIRMA = @Firma " &
                    "AND A12.MOVTO = @Movimento " &
                    "AND A7.TIPOPREV = 2 " &
                    "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') " &
                    "AND A7.ANO = " & Ano &
                    " AND A7.mes = " & Mes &
                    " AND A7.CGFUNCAO IS NOT NULL " &
                    "AND A7.CGFUNCAO <> 0 " &
                    "AND A9.DTNASC IS NOT NULL " &
                    "AND (( TA.TipoEntidade = 3 AND A7.TIPMOVTO not in (11,13)) OR (TA.TipoEntidade <> 3)) " &
                "ORDER BY A12.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, Movimento}).ToList

            ' The list is empty when nobody qualifies. Like the other untyped functions here, it
            ' reaches callers typed as Object.
            Return Contribuicoes
        Catch ex As Exception
            MsgBox("Erro ao verificar As Contribuicões Mensal!", vbInformation)
            ' Nothing only after the message above.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Per-person rows like ContribuicoesMensal, from AFPAI16. A person is listed when they have
    ''' any AFPAI16 line for the Ano, Mes and Movimento, whatever its value.
    ''' </summary>
    Public Function Contribuicoes13(Ano As Integer, Mes As Integer, Movimento As Integer)
        ' Here too, Ano and Mes are written into the SQL text while Empresa, Firma and Movimento
        ' are parameters.
        Try
            ' Same shape and filters as ContribuicoesMensal, read from AFPAI16.
            Dim Contribuicao As List(Of ContribuicoesPrev) = banco.Query(Of ContribuicoesPrev)(
            "SELECT DISTINCT A16.Chapa AS CodigoSegurado, " &
                "A2.CGC AS CNPJEntidade, " &
                "A9.NOME, " &
                "TA.TipoEntidade, " &
                "A7.TIPMOVTO, " &
                "A7.CGFUNCAO AS CodigoCargo, " &
                "ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, " &
                "A16.ANO AS Exercicio, " &
                "A16.MES, " &
                "A9.CPF, " &
                "A9.DTNASC AS DataNascimento " &
            "FROM AFPAI16 A16 " &
            "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA " &
            "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
            "LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA " &
            "LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " &
            "INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES " &
            "WHERE A16.CODEMP = @Empresa " &
                "AND A16.CODFIRMA = @Firma " &
                "AND A16.MOVTO = @Movimento " &
                "AND A7.TIPOPREV = 2 " &
                "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') " &
                "AND A7.ANO = " & Ano &
                " AND A7.MES = " & Mes &
                " AND A7.CGFUNCAO IS NOT NULL " &
                "AND A9.DTNASC IS NOT NULL " &
                "AND A7.CGFUNCAO IS NOT NULL " &
                "AND A7.CGFUNCAO <> 0 " &
                "AND (( TA.TipoEntidade = 3 AND A7.TIPMOVTO not in (11, 13)) OR (TA.TipoEntidade <> 3)) " &
            "ORDER BY A16.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, Movimento}).ToList

            ' An empty list when nobody qualifies; Nothing only after the message below.
            Return Contribuicao
        Catch ex As Exception
            MsgBox("Erro ao verificar as Contribuicões de Décimo Terceiro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Per-person rows like ContribuicoesMensal, from AFPAI20, with the same TIPMOVTO exclusion of
    ''' 11 and 13 under TipoEntidade 3.
    ''' </summary>
    Public Function ContribuicoesRescisao(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            ' Same shape and filters as ContribuicoesMensal, read from AFPAI20.
            Dim Contribuicao As List(Of ContribuicoesPrev) = banco.Query(Of ContribuicoesPrev)(
            "SELECT DISTINCT A20.Chapa AS CodigoSegurado, " &
                "A2.CGC AS CNPJEntidade, " &
                "A9.NOME, " &
                "TA.TipoEntidade, " &
                "A7.TIPMOVTO, " &
                "A7.CGFUNCAO AS CodigoCargo, " &
                "ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, " &
                "A20.ANO AS Exercicio, " &
                "A20.MES, " &
                "A9.CPF, " &
                "A9.DTNASC AS DataNascimento " &
            "FROM AFPAI20 A20 " &
            "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA " &
            "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
            "LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA " &
            "LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA " &
            "INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES " &
            "WHERE A20.CODEMP = @Empresa " &
                "AND A20.CODFIRMA = @Firma " &
                "AND A20.MOVTO = @Movimento " &
                "AND A7.TIPOPREV = 2 " &
                "AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') " &
                "AND A7.ANO = " & Ano &
                " AND A7.MES = " & Mes &
                " AND A7.CGFUNCAO IS NOT NULL " &
                "AND A9.DTNASC IS NOT NULL " &
                "AND A7.CGFUNCAO IS NOT NULL " &
                "AND A7.CGFUNCAO <> 0 " &
                "AND (( TA.TipoEntidade = 3 AND A7.TIPMOVTO not in (11,13)) OR (TA.TipoEntidade <> 3)) " &
            "ORDER BY A20.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, Movimento}).ToList

            ' An empty list when nobody qualifies; Nothing only after the message below.
            Return Contribuicao
        Catch ex As Exception
            MsgBox("Erro ao verificar as Contribuicões de Rescisão!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the total of one person's AFPAI12 lines for an Ano, Mes and Movimento. For example,
    ''' lines with event 100 worth 1500, event 200 worth 300 and event 510 worth 90 give 1800,
    ''' because 510 is not below 500.
    ''' </summary>
    Public Function VerificaRemuneracaoMensal(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)
        Try
            ' Sums VALVENDES for one person, counting only event codes below 500. The sum comes
            ' back as a String and may need parsing.
            Dim Remuneracao As String = banco.Query(Of String)(
            "SELECT SUM (VALVENDES) AS Remuneracao " &
            "FROM AFPAI12 " &
            "WHERE CODEMP = @Empresa " &
            "AND CODFIRMA = @Firma " &
            "AND CHAPA = @CodigoSegurado " &
            "AND MOVTO = @Movimento " &
            "AND CODVENDES < 500 " &
            "AND ANO = " & Ano &
            " AND MES = " & Mes & "", New With {[Shared].Empresa, [Shared].Firma, Movimento, CodigoSegurado}).FirstOrDefault

            ' With no matching lines, SUM gives NULL, which comes back as Nothing, the same as a
            ' failed query below. Nothing therefore means either no lines or an error, never a
            ' proven zero.
            Return Remuneracao
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The same total as VerificaRemuneracaoMensal for AFPAI16 lines, with the same cut at event
    ''' code 500. Nothing again covers both no lines and failure.
    ''' </summary>
    Public Function VerificaRemuneracao13(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)
        Try
            ' Same sum as VerificaRemuneracaoMensal, over AFPAI16.
            Dim Remuneracao As String = banco.Query(Of String)(
            "SELECT SUM (VALVENDES) AS Remuneracao " &
            "FROM AFPAI16 " &
            "WHERE CODEMP = @Empresa " &
            "AND CODFIRMA = @Firma " &
            "AND CHAPA = @CodigoSegurado " &
            "AND MOVTO = @Movimento " &
            "AND CODVENDES < 500 " &
            "AND ANO = " & Ano &
            " AND Mes = " & Mes & "", New With {[Shared].Empresa, [Shared].Firma, Movimento, CodigoSegurado}).FirstOrDefault

            Return Remuneracao
        Catch ex As Exception
            ' A failure returns Nothing silently, so it looks the same as a person with no AFPAI16
            ' lines.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The same total as VerificaRemuneracaoMensal for AFPAI20 lines, with the same cut at event
    ''' code 500 and the same meaning of Nothing.
    ''' </summary>
    Public Function VerificaRemuneracaoRescisao(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)
        Try
            ' Same sum as VerificaRemuneracaoMensal, over AFPAI20.
            Dim Remuneracao As String = banco.Query(Of String)(
            "SELECT SUM (VALVENDES) AS Remuneracao " &
            "FROM AFPAI20 " &
            "WHERE CODEMP = @Empresa " &
            "AND CODFIRMA = @Firma " &
            "AND CHAPA = @CodigoSegurado " &
            "AND MOVTO = @Movimento " &
            "AND CODVENDES < 500 " &
            "AND ANO = " & Ano &
            " AND MES = " & Mes & "", New With {[Shared].Empresa, [Shared].Firma, Movimento, CodigoSegurado}).FirstOrDefault

            Return Remuneracao
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums one person's VALORES amounts for an Ano, Mes and Movimento into one Dapper dynamic row,
    ''' under the aliases BasePatronal, ValorPatronal, TaxaAdministrativa, ContribuicaoAdicional,
    ''' BaseFuncional and ValorFuncional. Callers read these fields by those names.
    ''' </summary>
    Public Function VerificaValoresMensal(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)
        Try
            ' An aggregate without GROUP BY always returns exactly one row. With no matching
            ' VALORES row, the result is a row whose sums are all NULL, not Nothing. Nothing only
            ' means the query failed.
            Dim Valores As Object = banco.Query(
            "SELECT SUM (BasePrev) AS BasePatronal, " &
                "SUM (valor_Patro) AS ValorPatronal, " &
                "SUM (valor_TXADM) AS TaxaAdministrativa, " &
                "SUM (TaxaAtuarial) AS ContribuicaoAdicional, " &
                "SUM (BasePrevFunc) AS BaseFuncional, " &
                "SUM (Valor_Func) AS ValorFuncional " &
            "FROM VALORES " &
            "WHERE CODEMP = @Empresa " &
            "AND CODFIRMA = @Firma " &
            "AND CHAPA = @CodigoSegurado " &
            "AND MOVTO = @Movimento " &
            "AND ANO = " & Ano &
            " AND MES = " & Mes & "", New With {[Shared].Empresa, [Shared].Firma, Movimento, CodigoSegurado}).FirstOrDefault

            ' Each field of the row is Nothing when no VALORES row matched, so every field needs
            ' its own NULL check before arithmetic.
            Return Valores
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the same six aliases as VerificaValoresMensal from VALORES_13, so code that reads
    ''' one result can read the other.
    ''' </summary>
    Public Function VerificaValores13(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)
        Try
            ' Same sums and the same one-row rule as VerificaValoresMensal, over VALORES_13.
            Dim Valores As Object = banco.Query(
            "SELECT SUM (BasePrev) AS BasePatronal, " &
                "SUM (valor_Patro) AS ValorPatronal, " &
                "SUM (valor_TXADM) AS TaxaAdministrativa, " &
                "SUM (TaxaAtuarial) AS ContribuicaoAdicional, " &
                "SUM (BasePrevFunc) AS BaseFuncional, " &
                "SUM (Valor_Func) AS ValorFuncional " &
            "FROM VALORES_13 " &
            "WHERE CODEMP = @Empresa " &
            "AND CODFIRMA = @Firma " &
            "AND CHAPA = @CodigoSegurado " &
            "AND MOVTO = @Movimento " &
            "AND ANO = " & Ano &
            " AND MES = " & Mes & "", New With {[Shared].Empresa, [Shared].Firma, Movimento, CodigoSegurado}).FirstOrDefault

            Return Valores
        Catch ex As Exception
            ' Silent failure: Nothing, with no message.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns twelve sums in one dynamic row. Six carry the same aliases as VerificaValoresMensal,
    ''' and six carry the same names with the suffix 13, read from the BasePrev13, valor_Patro13 and
    ''' related columns.
    ''' </summary>
    Public Function VerificaValoresRescisao(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)
        Try
            ' Reads VALORES, not VALORES_13, limited to rows marked Rescisao = 'Sim'. It returns
            ' the 13 sums alongside the regular ones from those same rows.
            Dim Valores As Object = banco.Query(
            "SELECT SUM (BasePrev) AS BasePatronal, " &
                "SUM (valor_Patro) AS ValorPatronal, " &
                "SUM (valor_TXADM) AS TaxaAdministrativa, " &
                "SUM (TaxaAtuarial) AS ContribuicaoAdicional, " &
                "SUM (BasePrevFunc) AS BaseFuncional, " &
                "SUM (Valor_Func) AS ValorFuncional, " &
                "SUM (BasePrev13) AS BasePatronal13, " &
                "SUM (valor_Patro13) AS ValorPatronal13, " &
                "SUM (valor_TXADM13) AS TaxaAdministrativa13, " &
                "SUM (TaxaAtuarial13) AS ContribuicaoAdicional13, " &
                "SUM (BasePrev13Func) AS BaseFuncional13, " &
                "SUM (Valor_Func13) AS ValorFuncional13 " &
            "FROM VALORES " &
            "WHERE CODEMP = @Empresa " &
            "AND CODFIRMA = @Firma " &
            "AND CHAPA = @CodigoSegurado " &
            "AND Rescisao = 'Sim' " &
            "AND MOVTO = @Movimento " &
            "AND ANO = " & Ano &
            " AND MES = " & Mes & "", New With {[Shared].Empresa, [Shared].Firma, Movimento, CodigoSegurado}).FirstOrDefault

            ' A Rescisao value other than 'Sim', including NULL, leaves the row out. A person with
            ' no such rows therefore gets all twelve fields as Nothing.
            Return Valores
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up a dependant of one person through A7 months with TIPOPREV 2 whose first day lies
    ''' between DataInicial and DataFinal. An A7 month with ATIVID 0 always passes. With ATIVID 1,
    ''' it passes only when the dismissal month also lies in the range. Any other ATIVID, including
    ''' NULL, drops it, unlike Pessoas, where every ATIVID other than 1 passes. A dependant whose
    ''' TipoDependente has no Tabela7 row is dropped by the inner join.
    ''' </summary>
    Public Function VerificaContribuicoesPrev(DataInicial As String, DataFinal As String, CodigoSegurado As String)
        Try
            ' Returns only the first matching dependant row (by CHAPA) as an untyped object.
            ' Returns Nothing when no row matches or the query fails.
            Dim Dependentes As Object = banco.Query(
            "SELECT A8.CHAPA AS CodigoSegurado, " &
                "A8.CODIGO AS CodigoDependente, " &
                "A8.NOMDEP AS Nome, " &
                "A8.DTNASC AS DataNascimento, " &
                "CASE " &
                    "A8.DepDefFis WHEN 'N' THEN 1 WHEN 'S' THEN 3 " &
                "END AS Capacidade, " &
                "CASE " &
                "A8.DepDefFis WHEN 'N' THEN 'Não' WHEN 'S' THEN 'Sim' " &
                "END AS DescricaoCapacidade, " &
                "A8.TipoDependente AS IdGrauParentesco, " &
                "T7.DESCRICAO AS DescricaoParentesco, " &
                "CASE " &
                    "A8.DEPEST WHEN 'N' THEN 1 WHEN 'S' THEN 1 WHEN 'T' THEN 2 WHEN 'U' THEN 3 " &
                "END AS IdEstudante, " &
                "CASE " &
                    "A8.DEPEST WHEN 'N' THEN 'Não' WHEN 'S' THEN 'Sim(Até Encino Médio)' WHEN 'T' THEN 'Curso Tecnico' WHEN 'U' THEN 'Curso Universitário' " &
                "END AS DescricaoEstudante " &
            "FROM AFPAI07 A7 " &
            "INNER JOIN AFPAI08 A8 " &
                "ON A8.CODEMP = A7.CODEMP " &
                "AND A8.CODFIRMA = A7.CODFIRMA " &
                "AND A8.CHAPA = A7.CHAPA " &
                "AND A8.ANO = A7.ANO " &
                "AND A8.MES = A7.MES " &
            "INNER JOIN [FolhaAuxiliar].[dbo].Tabela7 T7 " &
                "ON T7.CODIGO = A8.TipoDependente " &
            "WHERE A8.CODEMP = @Empresa " &
                "AND A8.CODFIRMA = @Firma " &
                "AND A7.TIPOPREV = 2 " &
                "AND A8.CHAPA = @CodigoSegurado " &
                "AND CONVERT ( DATETIME, " &
                    "CONVERT (VARCHAR(4), A7.ANO) + '-' + CONVERT (VARCHAR(4), A7.MES) + '-01' ) " &
                    "BETWEEN @DataInicial AND @DataFinal " &
                "AND ((A7.ATIVID = 0) OR ( A7.ATIVID = 1 " &
                    "AND CONVERT ( DATETIME, " &
                            "CONVERT ( VARCHAR (4), " &
                            "YEAR (A7.DTDEMISSAO)) + '-' + " &
                            "CONVERT ( VARCHAR (4), " &
                            "MONTH (A7.DTDEMISSAO)) + '-01' ) " &
                    "BETWEEN @DataInicial " &
                    "AND @DataFinal )) " &
            "ORDER BY A8.CHAPA ", New With {[Shared].Empresa, [Shared].Firma, CodigoSegurado, DataInicial, DataFinal}).FirstOrDefault

            ' Each dependant joins once per qualifying A7 month, and every row has the same CHAPA,
            ' so the ORDER BY does not decide which dependant is kept. In the mappings, DepDefFis
            ' N gives 1 and S gives 3, DEPEST N and S both give IdEstudante 1, and any other code
            ' gives NULL.
            Return Dependentes
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Each movement's Ano and Mes are tested as the first day of that month. With DataInicial at
    ''' the first day of month 1 and DataFinal at the last day of month 3 of year 2023, months 1, 2
    ''' and 3 are kept. Month 4 starts after the end and is dropped. A DataFinal on the first day of
    ''' month 3 still keeps month 3, since BETWEEN is inclusive.
    ''' </summary>
    Public Function VerificaMovimento(DataInicial As String, DataFinal As String) As List(Of Movimento)
        Try
            ' Returns the movements whose month, taken as its first day, lies in the range,
            ' ordered by IDTipoCalculo. The list is empty when none match, and Nothing on failure.
            Dim Movimentos As List(Of Movimento) = banco.Query(Of Movimento)(
                "SELECT Ano, " &
                    "Mes, " &
                    "Movto AS Movimento, " &
                    "IDTipoCalculo AS TipoCalculo, " &
                    "ID " &
                "FROM Movimento " &
                "WHERE CodEmp = @Empresa " &
                    "AND CodFirma = @Firma " &
                    "AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), ANO) + '-' + CONVERT (VARCHAR(4), MES) + '-01' ) " &
                        "BETWEEN @DataInicial AND @DataFinal " &
                "ORDER BY IDTipoCalculo ", New With {[Shared].Empresa, [Shared].Firma, [Shared].Movimento, DataInicial, DataFinal}).ToList

            ' Only IDTipoCalculo is in the ORDER BY, so movements that share a calculation type
            ' come in no set order.
            Return Movimentos
        Catch ex As Exception
            ' Failure gives Nothing with no message, while an empty list means the query ran and
            ' matched nothing.
            Return Nothing
        End Try
    End Function

#End Region
End Class

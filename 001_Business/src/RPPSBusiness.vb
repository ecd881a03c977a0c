' Reads payroll and personnel tables with Dapper through the banco connection and shapes the rows
' into typed lists (OrgaoRPPS, PessoasRPPS, BeneficioRPPS, CargosRPPS and others), and also keeps
' a small RPPS table of saved export periods. Most list methods take a date range or an exact
' Ano/Mes/Movimento and return every matching row; several have a Verifica counterpart that
' fetches one row by key as a dynamic object, and the Retorna, VerificaRemuneracao and
' VerificaValores methods return one value or one set of sums per insured code. Most queries are
' scoped by the Empresa and Firma values, and many date filters rebuild a first-of-month DATETIME
' from ANO and MES and compare it BETWEEN the caller's DataInicial and DataFinal strings. Each
' method wraps its query in Try/Catch and turns any exception into False, 0, 1 or Nothing, and the
' list methods also show a message box.
Imports Dapper
Imports MySql.Data.MySqlClient
Imports Conexao.Conexao
Imports DevExpress.XtraEditors
Imports Organizacao.Organizacao

''' <summary>
''' Empresa, Firma, Ano, Mes, Usuario and banco are read throughout but are neither declared nor
''' assigned in this class, so they must hold the current company, firm and period before any method
''' is called.
''' </summary>
Public Class RPPSBusiness
    Inherits Connection

    ''' <summary>
    ''' Probes for the RPPS table. The count is discarded, so any query that succeeds, even on an
    ''' empty table, yields True, and any exception, such as the table not existing, yields False.
    ''' CreateTableRPPS creates the table this method probes.
    ''' </summary>
    Public Function VerificaTabelaRPPS() As Boolean
        Try
            Dim tabelaRPPS = banco.Query(Of Integer)("SELECT COUNT(*) FROM RPPS").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates RPPS with an identity ID as primary key and NOT NULL MAQUINA and USUARIO columns,
    ''' which Insert fills itself. Running it when the table already exists raises an error that is
    ''' caught here as False, so it pairs with a prior VerificaTabelaRPPS check.
    ''' </summary>
    Public Function CreateTableRPPS() As Boolean
        Try
            banco.Execute("CREATE TABLE RPPS ( ID INT NOT NULL IDENTITY (1, 1), MesInicial INT, AnoInicial INT, MesFinal INT, AnoFinal INT, Destino nvarchar (200), MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the saved period with the highest ID, which is the most recently inserted one given
    ''' the identity column. It returns Nothing when the table is empty (FirstOrDefault) or when the
    ''' query fails, and only the failure shows a message. MAQUINA, USUARIO and DATAHORA are not
    ''' selected, so those properties stay at their defaults.
    ''' </summary>
    Public Function GetLast() As RPPS
        Try
            Dim RPPS = banco.Query(Of RPPS)("SELECT ID, MesInicial, AnoInicial, MesFinal, AnoFinal, Destino FROM RPPS ORDER BY ID DESC ").FirstOrDefault
            Return RPPS
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts RPPS rows with the given ID. ID is the primary key, so the count is 0 or 1. A query
    ''' failure also returns 0, so a missing row and an error look the same to the caller.
    ''' </summary>
    Public Function VerificaCodigo(Id As Integer) As Integer
        Try
            Dim CODIGO As Integer
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM RPPS WHERE ID = @ID", New With {.ID = Id}).SingleOrDefault
            CODIGO = AR112
            Return CODIGO
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds a period row from the object's MesInicial, AnoInicial, MesFinal, AnoFinal and Destino.
    ''' ID is left to the identity column, and the audit columns are supplied here. It returns False
    ''' on any exception, without a message.
    ''' </summary>
    Public Function Insert(ByVal RPPS As RPPS) As Boolean
        Try
            ' ISO 8601 text, which DATAHORA reads the same under any date format. The time comes
            ' from the client clock, not the server.
            Dim dataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters built from the object exposes its properties as @-parameters. The
            ' two Add calls supply the NOT NULL audit columns the table requires: the machine name
            ' and the Usuario value.
            Dim parametros As New DynamicParameters(RPPS)
            parametros.Add("MAQUINA", Environment.MachineName)
            parametros.Add("USUARIO", Usuario)
            ' DATAHORA is spliced into the SQL text as a quoted literal instead of being bound.
            ' Its value is the fixed-pattern string built above, so its shape never varies between
            ' calls.
            banco.Execute("INSERT INTO RPPS ( MesInicial, AnoInicial, MesFinal, AnoFinal, Destino, MAQUINA, USUARIO, DATAHORA ) VALUES ( @MesInicial, @AnoInicial, @MesFinal, @AnoFinal, @Destino, @MAQUINA, @USUARIO, '" & dataHora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the period fields of the row whose ID equals RPPS.ID and refreshes USUARIO,
    ''' MAQUINA and DATAHORA with this session's values. An ID that matches nothing updates zero
    ''' rows and still returns True; only an exception returns False.
    ''' </summary>
    Public Function Update(ByVal RPPS As RPPS) As Boolean
        Try
            ' Uses the same culture-invariant pattern as Insert, so DATAHORA text is read
            ' identically whichever method wrote it.
            Dim dataHora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(RPPS)
            parametros.Add("USUARIO", Usuario)
            parametros.Add("MAQUINA", Environment.MachineName)
            ' @ID is taken from the RPPS object through DynamicParameters, so the object must
            ' carry the ID of an existing row, for example one read back by GetLast.
            banco.Execute("UPDATE RPPS SET MesInicial = @MesInicial, AnoInicial = @AnoInicial, MesFinal = @MesFinal, AnoFinal = @AnoFinal, Destino = @Destino, USUARIO = @USUARIO, MAQUINA = @MAQUINA, DATAHORA = '" & dataHora & "' WHERE ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the entity record for the current Empresa, Firma, Ano and Mes as a list. Poder is
    ''' the raw TipoEntidade, and NaturezaJuridica maps it: 1 and 2 give 1, 3 gives 2, and any other
    ''' value, or no TbAudesp row through the LEFT JOIN, gives NULL. Telefone is assembled as '(' +
    ''' DDD + ') ' + DDDFONE, so DDD 11 with 33334444 gives (11) 33334444.
    ''' </summary>
    Public Function Orgao()
        Try
            ' The AFPAI01 to AFPAI02 join requires the same CODEMP, ANO and MES, so a month with
            ' no AFPAI02 row for the firm returns an empty list, not Nothing.
            Dim orgaoSelecionado = banco.Query(Of OrgaoRPPS)("SELECT A1.CODEMP AS CodigoEntidade, T.TipoEntidade AS Poder, CASE T.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 1 WHEN 3 THEN 2 END AS NaturezaJuridica, A1.NOMEMP AS RazaoSocial, A1.CNPJ, A2.CEP, A2.ENDER AS Endereco, A2.Numero, A2.BAIRRO, A2.Complemento, A2.CodigoCidadeIBGE AS CodigoIBGE, + '(' + A2.DDD + ') ' + CONVERT (VARCHAR(10), A2.DDDFONE) AS Telefone, A2.EMail FROM AFPAI01 A1 INNER JOIN AFPAI02 A2 ON A2.CODEMP = A1.CODEMP AND A2.ANO = A1.ANO AND A2.MES = A1.MES LEFT JOIN TbAudesp T ON T.CodEmp = A2.CODEMP AND T.CodFirma = A2.CODFIRMA WHERE A1.CODEMP = @Empresa AND A2.CODFIRMA = @Firma AND A1.ANO = @Ano AND A1.MES = @Mes", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes}).ToList
            Return orgaoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Concursos Publicos!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same joins and filters as Orgao but selects only the identification columns. It
    ''' returns the first row as a dynamic object, or Nothing when no row matches or the query
    ''' fails, and it never shows a message box.
    ''' </summary>
    Public Function VerificaOrgaoRPPS()

        Try
            Dim orgaoRPPS = banco.Query("SELECT A1.CODEMP AS CodigoEntidade, T.TipoEntidade AS Poder, CASE T.TipoEntidade WHEN 1 THEN 1 WHEN 2 THEN 1 WHEN 3 THEN 2 END AS NaturezaJuridica, A1.NOMEMP AS RazaoSocial, A1.CNPJ FROM AFPAI01 A1 INNER JOIN AFPAI02 A2 ON A2.CODEMP = A1.CODEMP AND A2.ANO = A1.ANO AND A2.MES = A1.MES LEFT JOIN TbAudesp T ON T.CodEmp = A2.CODEMP AND T.CodFirma = A2.CODFIRMA WHERE A1.CODEMP = @Empresa AND A2.CODFIRMA = @Firma AND A1.ANO = @Ano AND A1.MES = @Mes ", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes}).FirstOrDefault
            Return orgaoRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Lists the insured people of the current Empresa and Firma who have AFPAI07 rows in the
    ''' period. Two encodings of the range are needed: the integer year and month drive the AFPAI07
    ''' join through a packed yyyymm number, and the DataInicial/DataFinal strings test the
    ''' dismissal month. Code columns become numeric codes through CASE, and state abbreviations
    ''' become CodigoIBGEEstado through the FolhaAuxiliar CidadeIBGE table.
    ''' </summary>
    Public Function Pessoas(DataInicial As String, DataFinal As String, anoInicial As Integer, anoFinal As Integer, mesInicial As Integer, mesFinal As Integer)
        Try
            ' Packs year and month into one orderable integer: 2020 and 3 give 202003. A range
            ' from 202011 to 202102 therefore takes in 202012 and 202101, because the month part
            ' stays below 100.
            Dim anoMesInicial As Integer = (anoInicial * 100 + mesInicial)
            Dim anoMesFinal As Integer = (anoFinal * 100 + mesFinal)
            ' DISTINCT runs with A7.TIPMOVTO in the select, so a person appears once per distinct
            ' movement type in the range. People with a PensaoJudicial value or no DTNASC are
            ' excluded, and a person with ATIVID = 1 is kept only if the first day of the
            ' DTDEMISSAO month lies between DataInicial and DataFinal. Unmatched COR or INSTRAIS
            ' codes fall to ELSE '', which T-SQL converts to 0 in these integer CASE results. The
            ' 999999-second timeout lets the long join run for days before it fails.
            Dim pessoasSelecionado = banco.Query(Of PessoasRPPS)("SELECT DISTINCT A9.CHAPA AS Codigo, A9.NOME, T.TipoEntidade, A7.TIPMOVTO, CASE A9.SEXO WHEN 'M' THEN 1 WHEN 'F' THEN 2 END AS Sexo, CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'V' THEN 3 WHEN 'D' THEN 4 WHEN 'I' THEN 5 WHEN 'M' THEN 6 WHEN 'E' THEN 4 END AS EstadoCivil, CASE A9.COR WHEN '2' THEN 1 WHEN '4' THEN 2 WHEN '8' THEN 3 WHEN '6' THEN 4 WHEN '0' THEN 5 ELSE '' END AS COR, CASE A9.INSTRAIS WHEN 1 THEN 1 WHEN 2 THEN 3 WHEN 3 THEN 3 WHEN 4 THEN 3 WHEN 5 THEN 4 WHEN 6 THEN 5 WHEN 7 THEN 6 WHEN 8 THEN 7 WHEN 9 THEN 8 WHEN 10 THEN 10 WHEN 11 THEN 11 WHEN 12 THEN 6 WHEN 13 THEN 90 WHEN 14 THEN 9 ELSE '' END AS Escolaridade, A9.SuperiorCompleto AS Formacao, CASE A9.DEFICIENTE WHEN '1' THEN 1 WHEN '2' THEN 0 END AS DEFICIENTE, A9.CPF, A9.RG AS NumeroRG, A9.RGOrgao AS OrgaoExpRG, A9.RGDtExp AS DataExpedicaoRG, A9.PIS AS NIS, A9.Reservista AS NumCertReservista, A9.NTitulo AS NumTituloEleitoral, A9.ZTitulo AS ZonaEleitoral, A9.STitulo AS SecaoTituloEleitoral, A9.NrDNI AS NumDocNacIdentidade, A9.OrgaoDNI AS OrgaoEmissorDNI, E1.CodigoIBGEestado AS UFDNI, A9.DtExpedicaoDNI AS DataEmissaoDNI, A9.NROPROF AS NumeroCTPS, A9.SERIEPROF AS SerieCTPS, E.CodigoIBGEEstado AS UFCTPS, A9.CNHNumero AS NumeroCNH, A9.OrgaoCNH AS OrgaoEmissorCNH, E2.CodigoIBGEestado AS UFCNH, A9.DtExpedicaoCNH AS DataEmissaoCNH, A9.CNHValidade AS DataValidadeCNH, A9.CNHCategoria AS CategoriaCNH, A9.DTNASC AS DataNascimento, A9.CodigoCidadeNaturalidade AS CidadeNascimento, E3.CodigoIBGEestado AS UFNascimento, A9.NomePai, A9.NomeMae, A9.CEP + A9.EXT_CEP AS CEP, A9.ENDERECO, A9.Numero, A9.BAIRRO, A9.Complemento, C.CodigoIBGECidade AS CIDADE, E4.CodigoIBGEestado AS UF, A9.DDD AS DDDTelefone, A9.TELEFONE, A9.celddd AS DDDCelular, A9.CelFone AS Celular, A9.email, CASE A9.CodigoPais WHEN 105 THEN 76 END AS PaisNacionalidade, CASE A9.TipoLogradouro WHEN 'AL' THEN 4 WHEN 'AV' THEN 8 WHEN 'EST' THEN 31 WHEN 'PC' THEN 65 WHEN 'Q' THEN 77 WHEN 'R' THEN 81 WHEN 'ROD' THEN 90 WHEN 'TV' THEN 100 WHEN 'VL' THEN 104 END AS TipoLogradouro FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA AND (A7.ANO * 100 + A7.MES) >= @Inicial AND (A7.ANO * 100 + A7.MES) <= @Final  LEFT JOIN TbAudesp T ON T.CodEmp = A9.CODEMP AND T.CodFirma = A9.CODFIRMA LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E ON E.Estado = A9.UFPROF LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E1 ON E1.Estado = A9.UFDNI LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E2 ON E2.Estado = A9.UFCNH LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E3 ON E3.Estado = A9.ufNaturalidade LEFT JOIN ( SELECT DISTINCT Estado, CodigoIBGEEstado FROM [FolhaAuxiliar].[dbo].CidadeIBGE ) E4 ON E4.Estado = A9.UF LEFT JOIN [FolhaAuxiliar].[dbo].CidadeIBGE C ON C.CIDADE = A9.CIDADE WHERE ( A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '' ) AND A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.DTNASC IS NOT NULL AND ((A7.ATIVID <> 1) OR ( A7.ATIVID = 1 AND ( CONVERT ( DATETIME, CONVERT ( VARCHAR (4), YEAR (A7.DTDEMISSAO)) + '-' + CONVERT ( VARCHAR (4), MONTH (A7.DTDEMISSAO)) + '-01' ) BETWEEN @DataInicial AND @DataFinal ))) ORDER BY A9.CHAPA DESC", New With {.empresa = Empresa, .firma = Firma, .Inicial = anoMesInicial, .Final = anoMesFinal, .DataInicial = DataInicial, .DataFinal = DataFinal}, commandTimeout:=999999).ToList
            Return pessoasSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Servidores!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists dependants (AFPAI08) of the current Empresa and Firma, taking one row per
    ''' insured/dependant pair. The inner TB picks MAX(ANO) per CHAPA, CPF and dependant CODIGO
    ''' among months in the range. The correlated subquery then takes the largest MES of that year
    ''' for the same CHAPA and CODIGO from all of AFPAI08, and the LEFT JOIN fetches that exact row.
    ''' </summary>
    Public Function PessoasDependente(DataInicial As String, DataFinal As String)
        Try
            ' Capacidade maps DepDefFis N to 1 and S to 3, while Deficiente maps S to 1 and
            ' anything else, NULL included, to 0. TipoDependente merges codes (3 and 4 give 3, 6
            ' and 7 give 8, 10 and 11 give 10) and sends any unlisted code, such as 5 or 8, to 99.
            ' A8.SEXO <> '' also rejects NULL, because a comparison with NULL is never true. Rows
            ' come out newest year and month first.
            Dim pessoasSelecionado = banco.Query(Of PessoasRPPS)("SELECT TB1.*, " & _
        "A8.NOMDEP AS Nome, " & _
        "A8.CPF, " & _
        "A9.DTNASC AS DataNascimentoSegurado, " & _
        "A8.DTNASC AS DataNascimento, " & _
        "CASE A8.DepDefFis WHEN 'N' THEN 1 WHEN 'S' THEN 3 END AS Capacidade, " & _
        "CASE A8.SEXO WHEN 'F' THEN 2 WHEN 'M' THEN 1 END AS Sexo, " & _
        "CASE A8.DEPDEFFIS WHEN 'S' THEN 1 ELSE 0 END AS Deficiente, " & _
        "CASE A8.TipoDependente WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 WHEN 4 THEN 3 WHEN 6 THEN 8 WHEN 7 THEN 8 WHEN 9 THEN 5 " & _
        "WHEN 10 THEN 10 WHEN 11 THEN 10 WHEN 12 THEN 11 ELSE 99 END AS TipoDependente " & _
    "FROM " & _
    "( " & _
        "SELECT *, ( " & _
            "SELECT MAX (A.MES) " & _
            "FROM AFPAI08 A " & _
            "WHERE A.CHAPA = TB.Codigo AND A.CODIGO = TB.CodigoDependente AND A.ANO = TB.ANO " & _
        ") AS MES " & _
        "FROM ( " & _
            "SELECT A8.CHAPA AS Codigo, MAX (A8.ANO) AS ANO, A9.CPF AS CPFSegurado, A8.CODIGO AS CodigoDependente " & _
            "FROM AFPAI08 A8 " & _
            "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP AND A9.CODFIRMA = A8.CODFIRMA AND A9.CHAPA = A8.CHAPA " & _
            "WHERE A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A8.ANO) + '-' + CONVERT (VARCHAR(4), A8.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal " & _
            "GROUP BY A8.CHAPA, A9.CPF, A8.CODIGO " & _
        ") AS TB " & _
    ") AS TB1 " & _
    "LEFT JOIN AFPAI08 A8 ON A8.ANO = TB1.ANO AND A8.MES = TB1.MES AND A8.CHAPA = TB1.Codigo AND A8.CODIGO = TB1.CodigoDependente " & _
    "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP AND A9.CODFIRMA = A8.CODFIRMA AND A9.CHAPA = A8.CHAPA " & _
    "WHERE " & _
        "A8.TipoDependente IS NOT NULL AND A8.TipoDependente IS NOT NULL AND A8.DepDefFis IS NOT NULL AND A8.DTNASC IS NOT NULL AND " & _
        "(A8.CPF IS NOT NULL AND A8.CPF <> '') AND A8.SEXO <> '' " & _
    "ORDER BY TB1.ANO DESC, TB1.MES DESC ", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return pessoasSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Dependentes!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches one person by CHAPA as a dynamic row, using the same CASE codes as Pessoas. Unlike
    ''' Pessoas, UFDNI, UFCTPS, UFCNH, UFNascimento, UF and CIDADE come back as stored values rather
    ''' than IBGE codes, and CEP omits EXT_CEP. It returns Nothing on no match or error, without a
    ''' message.
    ''' </summary>
    Public Function VerificaPessoasRPPS(codigo As String)

        Try
            Dim pessoasRPPS = banco.Query("SELECT A9.NOME, CASE A9.SEXO WHEN 'M' THEN 1 WHEN 'F' THEN 2 END AS Sexo, CASE A9.ESTCIVIL WHEN 'S' THEN 1 WHEN 'C' THEN 2 WHEN 'V' THEN 3 WHEN 'D' THEN 4 WHEN 'I' THEN 5 WHEN 'M' THEN 6 WHEN 'E' THEN 4 END AS EstadoCivil, CASE A9.COR WHEN '2' THEN 1 WHEN '4' THEN 2 WHEN '8' THEN 3 WHEN '6' THEN 4 WHEN '0' THEN 5 ELSE '' END AS COR, CASE A9.DEFICIENTE WHEN '1' THEN 1 WHEN '2' THEN 0 END AS DEFICIENTE, A9.CPF, A9.RG AS NumeroRG, A9.RGOrgao AS OrgaoExpRG, A9.RGDtExp AS DataExpedicaoRG, A9.PIS AS NIS, A9.Reservista AS NumCertReservista, A9.NTitulo AS NumTituloEleitoral, A9.ZTitulo AS ZonaEleitoral, A9.STitulo AS SecaoTituloEleitoral, A9.NrDNI AS NumDocNacIdentidade, A9.OrgaoDNI AS OrgaoEmissorDNI, A9.UFDNI, A9.DtExpedicaoDNI AS DataEmissaoDNI, A9.NROPROF AS NumeroCTPS, A9.SERIEPROF AS SerieCTPS, A9.UFPROF AS UFCTPS, A9.CNHNumero AS NumeroCNH, A9.OrgaoCNH AS OrgaoEmissorCNH, A9.UFCNH, A9.DtExpedicaoCNH AS DataEmissaoCNH, A9.CNHValidade AS DataValidadeCNH, A9.CNHCategoria AS CategoriaCNH, A9.DTNASC AS DataNascimento, A9.CodigoCidadeNaturalidade AS CidadeNascimento, A9.ufNaturalidade AS UFNascimento, A9.NomePai, A9.NomeMae, A9.CEP, A9.ENDERECO, A9.Numero, A9.BAIRRO, A9.Complemento, A9.CIDADE, A9.UF, A9.DDD AS DDDTelefone, A9.TELEFONE, A9.celddd AS DDDCelular, A9.CelFone AS Celular, A9.email, CASE A9.CodigoPais WHEN 105 THEN 76 END AS PaisNacionalidade, CASE A9.TipoLogradouro WHEN 'AL' THEN 4 WHEN 'AV' THEN 8 WHEN 'EST' THEN 31 WHEN 'PC' THEN 65 WHEN 'Q' THEN 77 WHEN 'R' THEN 81 WHEN 'ROD' THEN 90 WHEN 'TV' THEN 100 WHEN 'VL' THEN 104 END AS TipoLogradouro FROM AFPAI09 A9 WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A9.CHAPA = @Codigo ORDER BY A9.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).FirstOrDefault
            Return pessoasRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Runs the PessoasDependente query for a single CHAPA and keeps only the first row. Because of
    ''' the descending ANO/MES order, that row belongs to the newest month among the insured's
    ''' dependants. DataNascimentoSegurado is not selected here.
    ''' </summary>
    Public Function VerificaPessoasDependenteRPPS(codigo As String, DataInicial As String, DataFinal As String)

        Try
            Dim pessoasDependenteRPPS = banco.Query("SELECT TB1.*, A8.NOMDEP AS NOME, A8.CPF, A8.DTNASC AS DataNascimento, CASE A8.DepDefFis WHEN 'N' THEN 1 WHEN 'S' THEN 3 END AS Capacidade, CASE A8.SEXO WHEN 'F' THEN 2 WHEN 'M' THEN 1 END AS Sexo, CASE A8.DEPDEFFIS WHEN 'S' THEN 1 ELSE 0 END AS Deficiente, CASE A8.TipoDependente WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 WHEN 4 THEN 3 WHEN 6 THEN 8 WHEN 7 THEN 8 WHEN 9 THEN 5 WHEN 10 THEN 10 WHEN 11 THEN 10 WHEN 12 THEN 11 ELSE 99 END AS TipoDependente FROM ( SELECT *, ( SELECT MAX (A.MES) FROM AFPAI08 A WHERE A.CHAPA = TB.Codigo AND A.CODIGO = TB.CodigoDependente AND A.ANO = TB.ANO ) AS MES FROM ( SELECT A8.CHAPA AS Codigo, MAX (A8.ANO) AS ANO, A9.CPF AS CPFSegurado, A8.CODIGO AS CodigoDependente FROM AFPAI08 A8 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP AND A9.CODFIRMA = A8.CODFIRMA AND A9.CHAPA = A8.CHAPA WHERE A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma AND A8.CHAPA = @Codigo AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A8.ANO) + '-' + CONVERT (VARCHAR(4), A8.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal GROUP BY A8.CHAPA, A9.CPF, A8.CODIGO ) AS TB ) AS TB1 LEFT JOIN AFPAI08 A8 ON A8.ANO = TB1.ANO AND A8.MES = TB1.MES AND A8.CHAPA = TB1.Codigo AND A8.CODIGO = TB1.CodigoDependente INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP AND A9.CODFIRMA = A8.CODFIRMA AND A9.CHAPA = A8.CHAPA WHERE A8.TipoDependente IS NOT NULL AND A8.TipoDependente IS NOT NULL AND A8.DepDefFis IS NOT NULL AND A8.DTNASC IS NOT NULL AND (A8.CPF IS NOT NULL AND A8.CPF <> '') AND A8.SEXO <> '' ORDER BY TB1.ANO DESC, TB1.MES DESC ", New With {.empresa = Empresa, .firma = Firma, .codigo = codigo, .DataInicial = DataInicial, .DataFinal = DataFinal}).FirstOrDefault
            Return pessoasDependenteRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Counts every AFPAI07 row for the CHAPA across all months, without an Empresa or Firma
    ''' filter. The result is therefore the number of monthly rows, not just 0 or 1. An exception
    ''' returns 1, the same value as a single matching row.
    ''' </summary>
    Public Function VerificaFuncionario(Codigo As Integer) As Integer
        Try
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07 WHERE CHAPA = @Codigo", New With {.Codigo = Codigo}).SingleOrDefault
            Return AR112
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Lists the sections (AFPAI35) of every month in the range, with the entity CNPJ taken from
    ''' the AFPAI02 row of the same month. DISTINCT collapses repeats across months, so a section
    ''' appears once per distinct CGC and trimmed description; a section renamed mid-range appears
    ''' twice. Rows are ordered by section code.
    ''' </summary>
    Public Function Secoes(DataInicial As String, DataFinal As String)
        Try
            ' The year/month test turns ANO 2021 and MES 7 into '2021-7-01', the first of July.
            ' BETWEEN compares that to DataInicial and DataFinal, so a DataFinal falling on the
            ' first of a month still includes that month.
            Dim secoesSelecionado = banco.Query(Of SecoesRPPS)("SELECT DISTINCT A2.CGC AS CNPJEntidade, A35.SECAO AS CodigoNaEntidade, LTRIM(A35.DESCRICAO) AS NomeDaSecao FROM AFPAI35 A35 INNER JOIN AFPAI02 A2 ON A2.CODEMP = A35.CODEMP AND A2.CODFIRMA = A35.CODFIRMA AND A2.ANO = A35.ANO AND A2.MES = A35.MES WHERE A35.CODEMP = @Empresa AND A35.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A35.ANO) + '-' + CONVERT (VARCHAR(4), A35.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal ORDER BY A35.SECAO", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return secoesSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Servidores!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the Secoes query restricted to one SECAO and returns the first dynamic row. It returns
    ''' Nothing on no match or error, without a message.
    ''' </summary>
    Public Function VerificaSecoesRPPS(DataInicial As String, DataFinal As String, CodigoNaEntidade As Integer)

        Try
            Dim secoesRPPS = banco.Query("SELECT DISTINCT A2.CGC AS CNPJEntidade, A35.SECAO AS CodigoNaEntidade, LTRIM(A35.DESCRICAO) AS NomeDaSecao FROM AFPAI35 A35 INNER JOIN AFPAI02 A2 ON A2.CODEMP = A35.CODEMP AND A2.CODFIRMA = A35.CODFIRMA AND A2.ANO = A35.ANO AND A2.MES = A35.MES WHERE A35.CODEMP = @Empresa AND A35.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A35.ANO) + '-' + CONVERT (VARCHAR(4), A35.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal AND A35.SECAO = @CodigoNaEntidade ORDER BY A35.SECAO", New With {.empresa = Empresa, .firma = Firma, .CodigoNaEntidade = CodigoNaEntidade, .DataInicial = DataInicial, .DataFinal = DataFinal}).FirstOrDefault

            Return secoesRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Lists benefit periods from AFPAI99 records with Tipo = 1 and CODMOT = 40, only for entities
    ''' whose TbAudesp TipoEntidade is 3. TB/TB1 pick each insured's latest year in range and the
    ''' last month of that year, and that month's AFPAI07 row supplies ValorBeneficio (SALARIO). The
    ''' AFPAI99 join matches only on company, firm and CHAPA, so every such record of the insured is
    ''' listed.
    ''' </summary>
    Public Function BeneficioAuxilioDoenca(DataInicial As String, DataFinal As String)
        Try
            ' FimBeneficio is the day before RETORNO, and DiasBeneficio is the DATEDIFF from
            ' INICIO to RETORNO. For example, INICIO on the 10th and RETORNO on the 25th give a
            ' FimBeneficio of the 24th and 15 days, which counts days 10 through 24.
            ' IdPlanoBeneficio maps TpPlanRP 0 and 2 to 2, 1 to 1 and 3 to 3, and is NULL when
            ' there is no TrabalhadorAdmissao row.
            Dim beneficioSelecionado = banco.Query(Of BeneficioRPPS)("SELECT DISTINCT A99.CHAPA AS MatriculaBeneficio, A2.CGC AS CNPJEntidade, A9.CPF, A9.DTNASC AS DataNascimento, A99.INICIO AS InicioBeneficio, A99.RETORNO, DATEADD(DAY, - 1, A99.RETORNO) AS FimBeneficio, DATEDIFF(DAY, A99.INICIO, A99.RETORNO) AS DiasBeneficio, A7.SALARIO AS ValorBeneficio, CASE A.TpPlanRP WHEN 0 THEN 2 WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS IdPlanoBeneficio, A99.INICIO AS DataAtualizacaoValor FROM ( SELECT *, ( SELECT MAX (A.MES) FROM AFPAI07 A WHERE A.CHAPA = TB.CodigoSegurado AND A.ANO = TB.ANO ) AS MES FROM ( SELECT A9.CHAPA AS CodigoSegurado, MAX (A7.ANO) AS ANO, A9.CPF AS CPFSegurado FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A7.ANO) + '-' + CONVERT (VARCHAR(4), A7.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal GROUP BY A9.CHAPA, A9.CPF, A7.TIPOPREV ) AS TB ) AS TB1 LEFT JOIN AFPAI07 A7 ON A7.ANO = TB1.ANO AND A7.MES = TB1.MES AND A7.CHAPA = TB1.CodigoSegurado LEFT JOIN AFPAI09 A9 ON A9.CHAPA = TB1.CodigoSegurado AND A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma LEFT JOIN TrabalhadorAdmissao A ON A.CODEMP = A7.CODEMP AND A.CODFIRMA = A7.CODFIRMA AND A.CHAPA = A7.CHAPA LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA INNER JOIN AFPAI99 A99 ON A99.CODEMP = A7.CODEMP AND A99.CODFIRMA = A7.CODFIRMA AND A99.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A99.Tipo = 1 AND A99.CODMOT = 40 AND TA.TipoEntidade = 3 AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A7.ANO) + '-' + CONVERT (VARCHAR(4), A7.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal ", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return beneficioSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Benefício!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists, for TipoEntidade 3 entities, insured people whose selected AFPAI07 row carries one of
    ''' eight TIPMOVTO values. Admission and dismissal dates serve as the benefit start and end. The
    ''' outer WHERE does not repeat the date test, so the months are limited only by TB, and people
    ''' with a NULL CPF are left out.
    ''' </summary>
    Public Function BeneficioAposentado(DataInicial As String, DataFinal As String)
        Try
            ' TipoBeneficio maps TIPMOVTO as follows: 7 and 23 give 7, 9 and 24 give 19, 17 gives
            ' 21, 18 gives 20, 19 gives 9, and 21 gives 12. The WHERE list admits exactly these
            ' eight values, so TipoBeneficio is never NULL on a returned row.
            Dim beneficioSelecionado = banco.Query(Of BeneficioRPPS)("SELECT DISTINCT A7.CHAPA AS MatriculaBeneficio, A2.CGC AS CNPJEntidade, A9.CPF, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS InicioBeneficio, A7.DTDEMISSAO AS FimBeneficio, A7.SALARIO AS ValorBeneficio, CASE A.TpPlanRP WHEN 0 THEN 2 WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS IdPlanoBeneficio, A7.DTAADMISSAO AS DataAtualizacaoValor, CASE A7.TIPMOVTO WHEN 7 THEN 7 WHEN 9 THEN 19 WHEN 17 THEN 21 WHEN 18 THEN 20 WHEN 19 THEN 9 WHEN 21 THEN 12 WHEN 23 THEN 7 WHEN 24 THEN 19 END AS TipoBeneficio FROM ( SELECT *, ( SELECT MAX (A.MES) FROM AFPAI07 A WHERE A.CHAPA = TB.CodigoSegurado AND A.ANO = TB.ANO ) AS MES FROM ( SELECT A9.CHAPA AS CodigoSegurado, MAX (A7.ANO) AS ANO, A9.CPF AS CPFSegurado FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A7.ANO) + '-' + CONVERT (VARCHAR(4), A7.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal GROUP BY A9.CHAPA, A9.CPF, A7.TIPOPREV ) AS TB ) AS TB1 LEFT JOIN AFPAI07 A7 ON A7.ANO = TB1.ANO AND A7.MES = TB1.MES AND A7.CHAPA = TB1.CodigoSegurado LEFT JOIN AFPAI09 A9 ON A9.CHAPA = TB1.CodigoSegurado AND A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA LEFT JOIN TrabalhadorAdmissao A ON A.CODEMP = A7.CODEMP AND A.CODFIRMA = A7.CODFIRMA AND A.CHAPA = A7.CHAPA LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND TA.TipoEntidade = 3 AND A9.CPF IS NOT NULL AND ( A7.TIPMOVTO = 7 OR A7.TIPMOVTO = 9 OR A7.TIPMOVTO = 17 OR A7.TIPMOVTO = 18 OR A7.TIPMOVTO = 19 OR A7.TIPMOVTO = 21 OR A7.TIPMOVTO = 23 OR A7.TIPMOVTO = 24 ) ", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return beneficioSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Benefício!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same latest-row selection as BeneficioAposentado, restricted to TIPMOVTO 6 and
    ''' TipoEntidade 3, and it keeps rows with a NULL CPF. The birth date is returned as
    ''' DataNascimentoPencionista. Both the raw Qualificacao and its mapped TipoDependencia are
    ''' selected.
    ''' </summary>
    Public Function BeneficioPensao(DataInicial As String, DataFinal As String)
        Try
            ' TipoDependencia swaps Qualificacao 1 and 2, keeps 3, merges 4 and 5 into 5, and
            ' sends 6 to 99; any other value, NULL included, gives NULL.
            Dim beneficioSelecionado = banco.Query(Of BeneficioRPPS)("SELECT DISTINCT A7.CHAPA AS MatriculaBeneficio, A2.CGC AS CNPJEntidade, A9.CPF, A9.DTNASC AS DataNascimentoPencionista, A7.DTAADMISSAO AS InicioBeneficio, A7.DTDEMISSAO AS FimBeneficio, A7.SALARIO AS ValorBeneficio, CASE A.TpPlanRP WHEN 0 THEN 2 WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS IdPlanoBeneficio, A7.DTAADMISSAO AS DataAtualizacaoValor, A9.Qualificacao, CASE A9.Qualificacao WHEN 1 THEN 2 WHEN 2 THEN 1 WHEN 3 THEN 3 WHEN 4 THEN 5 WHEN 5 THEN 5 WHEN 6 THEN 99 END AS TipoDependencia FROM ( SELECT *, ( SELECT MAX (A.MES) FROM AFPAI07 A WHERE A.CHAPA = TB.CodigoSegurado AND A.ANO = TB.ANO ) AS MES FROM ( SELECT A9.CHAPA AS CodigoSegurado, MAX (A7.ANO) AS ANO, A9.CPF AS CPFSegurado FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A7.ANO) + '-' + CONVERT (VARCHAR(4), A7.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal GROUP BY A9.CHAPA, A9.CPF, A7.TIPOPREV ) AS TB ) AS TB1 LEFT JOIN AFPAI07 A7 ON A7.ANO = TB1.ANO AND A7.MES = TB1.MES AND A7.CHAPA = TB1.CodigoSegurado LEFT JOIN AFPAI09 A9 ON A9.CHAPA = TB1.CodigoSegurado AND A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA LEFT JOIN TrabalhadorAdmissao A ON A.CODEMP = A7.CODEMP AND A.CODFIRMA = A7.CODFIRMA AND A.CHAPA = A7.CHAPA LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.TIPMOVTO = 6 AND TA.TipoEntidade = 3 ", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return beneficioSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Benefício!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up a CARREIRASPUBLICAS row that is not marked DELETADO. The AFPAI02 join matches on
    ''' CODEMP alone, giving one row per month row, and DISTINCT collapses those sharing a CGC. It
    ''' returns the first dynamic row or Nothing, with no message.
    ''' </summary>
    Public Function VerificaBeneficioRPPS(MatriculaBeneficio As Integer, InicioBeneficio As DateTime)

        Try
            Dim beneficioRPPS = banco.Query("SELECT DISTINCT A2.CGC AS CNPJEntidade, C.ID AS CodigoNaEntidade, C.DESCRICAO AS NomeDaCarreira FROM CARREIRASPUBLICAS C LEFT JOIN AFPAI02 A2 ON A2.CODEMP = C.CODEMP WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND C.DELETADO IS NULL AND C.ID = @codigoNaEntidade ORDER BY C.ID ", New With {.empresa = Empresa, .firma = Firma, .MatriculaBeneficio = MatriculaBeneficio, .InicioBeneficio = InicioBeneficio}).FirstOrDefault
            Return beneficioRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Lists the normative acts of the current Empresa and Firma with their entity CNPJ, ordered by
    ''' year and number. The AFPAI02 join has no year/month condition, so each act pairs with every
    ''' month row of the firm. DISTINCT reduces that to one row per distinct CGC.
    ''' </summary>
    Public Function AtoNormativo()
        Try
            ' The raw Tipo and its mapped code are both aliased TipoAtoNormativo. The mapping
            ' sends 2 to 1; 3 and 10 to 2; 4 and 14 to 4; 7 to 5; 6 to 6; 12 to 8; 16 to 9; 8 to
            ' 10; 15 to 11; and 21 to 12. Tipo 1, 5, 9, 11, 13, 17 to 20 and 22 go to 99, and any
            ' unlisted value gives NULL.
            Dim atoNormativoSelecionado = banco.Query(Of AtoNormativoRPPS)("SELECT " & _
    "DISTINCT A2.CGC AS CNPJEntidade, " & _
    "A.Numero AS NumeroAtoNormativo, " & _
    "A.Ano AS AnoAtoNormativo, " & _
    "Tipo AS TipoAtoNormativo, " & _
    "CASE Tipo WHEN 1 THEN 99 WHEN 2 THEN 1 WHEN 3 THEN 2 WHEN 4 THEN 4 WHEN 5 THEN 99 WHEN 6 THEN 6 WHEN 7 THEN 5 WHEN 8 THEN 10 WHEN 9 THEN 99 WHEN 10 THEN 2 WHEN 11 THEN 99 WHEN 12 THEN 8 WHEN 13 THEN 99 WHEN 14 THEN 4 WHEN 15 THEN 11 WHEN 16 THEN 9 WHEN 17 THEN 99 WHEN 18 THEN 99 WHEN 19 THEN 99 WHEN 20 THEN 99 WHEN 21 THEN 12 WHEN 22 THEN 99 END AS TipoAtoNormativo, " & _
    "A.DataPublicacao AS DataPublicacaoAtoNormativo, " & _
     "A.DataVigencia AS DataVigenciaAtoNormativo, " & _
    "A.Descricao AS ResumoEmenta " & _
    "FROM AtosNormativo A " & _
    "INNER JOIN AFPAI02 A2 ON A2.CODEMP = A.CODEMP AND A2.CODFIRMA = A.CODFIRMA " & _
    "WHERE A.CODEMP = @Empresa AND A.CODFIRMA = @Firma " & _
    "ORDER BY A.Ano, A.Numero", New With {.empresa = Empresa, .firma = Firma}).ToList
            Return atoNormativoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Servidores!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds acts by Numero alone; when several years reuse a number, ORDER BY Ano puts the
    ''' earliest year's act first. Tipo is returned unmapped. The LEFT JOIN keeps acts with no
    ''' AFPAI02 row, which then have a NULL CNPJ.
    ''' </summary>
    Public Function VerificaAtoNormativoRPPS(NumeroAtoNormativo As String)

        Try
            Dim atoNormativoRPPS = banco.Query("SELECT DISTINCT A2.CGC AS CNPJEntidade, A.Tipo AS TipoAtoNormativo, A.Numero AS NumeroAtoNormativo, A.Ano AS AnoAtoNormativo, A.DataPublicacao AS DataPublicacaoAtoNormativo, A.DataVigencia AS DataVigenciaAtoNormativo FROM AtosNormativo A LEFT JOIN AFPAI02 A2 ON A2.CODEMP = A.CODEMP AND A2.CODFIRMA = A.CODFIRMA WHERE A.CODEMP = @Empresa AND A.CODFIRMA = @Firma AND A.Numero = @NumeroAtoNormativo ORDER BY A.Ano, A.numero ", New With {.empresa = Empresa, .firma = Firma, .NumeroAtoNormativo = NumeroAtoNormativo}).FirstOrDefault
            Return atoNormativoRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds one functional-history row per insured from the latest in-range AFPAI07 month, using
    ''' the same TB/TB1 step as the benefit queries. That row is joined to the admission data
    ''' (TrabalhadorAdmissao), its normative act, the month's entity row and the section of that
    ''' month. One act's Tipo, Numero and Ano fill the ingress, possession and dismissal act
    ''' columns, and DataPosse falls back to DTAADMISSAO through ISNULL.
    ''' </summary>
    Public Function HistoricoFuncional(DataInicial As String, DataFinal As String)
        Try
            ' RegimePrevidenciario swaps TIPOPREV 1 and 2, and SituacaoFuncional maps ATIVID 0 to
            ' 1, 1 to 6, 2 to 2 and 3 to 3. AND binds tighter than OR, so the ATIVID test reads
            ' (ATIVID <> 1 and admission month in range or admission NULL) or (ATIVID = 1 and
            ' dismissal month in range). For TipoEntidade 3 only TIPMOVTO 1, 2 or 22 pass.
            ' TA.TipoEntidade <> 3 is not true for NULL, so an insured with no TbAudesp row is
            ' excluded.
            Dim historicoFuncionalSelecionado = banco.Query(Of HistoricoFuncionalRPPS)("SELECT DISTINCT TB1.*, A9.CHAPA AS CodigoNaEntidade, A7.DTAADMISSAO AS DataIngressoServicoPublico, TA.TipoEntidade, A7.TIPMOVTO, CASE A7.TIPOPREV WHEN 1 THEN 2 WHEN 2 THEN 1 END AS RegimePrevidenciario, A9.DTNASC AS DataNascimento, A.Tipo AS TipoAtoNorIngServicoPublico, A.Numero AS NumeroAtoNorIngServicoPublico, A.Ano AS AnoAtoNorIngServicoPublico, A2.CGC AS CNPJEntidade, A7.SECAO AS CodigoSecao, A35.DESCRICAO AS DescricaoSecao, A7.CGFUNCAO AS CodigoCargo, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataExercicioCargo, A.Tipo AS TipoAtoNormativoPosseCargo, A.Numero AS NumeroAtoNormativoPosseCargo, A.Ano AS AnoAtoNormativoPosseCargo, A7.ATIVID, A7.TIPMOVTO, A7.CATEGORIA, A7.VINCRAIS, A7.DEMRAIS, CASE A7.ATIVID WHEN 0 THEN 1 WHEN 1 THEN 6 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS SituacaoFuncional, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataMovimentacao, A7.CHAPA AS CodigoNaEntidadeMovFun, CASE A7.TIPOPREV WHEN 1 THEN 2 WHEN 2 THEN 1 END AS RegimePrevidenciarioMovFun, CASE A7.ATIVID WHEN 0 THEN 1 WHEN 1 THEN 6 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS SituacaoFuncionalMovFun, A7.SECAO AS CodigoSecaoMovFun, A7.CGFUNCAO AS CodigoCargoMovFun, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargoMovFun, A.Tipo AS TipoAtoNormativoPosseCargoMovFun, A.Numero AS NumeroAtoNormativoPosseCargoMovFun, A.Ano AS AnoAtoNormativoPosseCargoMovFun, A7.DTDEMISSAO AS DataDesligamento, A.Tipo AS TipoAtoNormatinoDesligamento, A.Numero AS NumeroAtoNormatinoDesligamento, CASE T.TpPlanRP WHEN 0 THEN 2 WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS IdPlanoBeneficio, A.Ano AS AnoAtoNormativoDesligamento FROM ( SELECT *, ( SELECT MAX (A.MES) FROM AFPAI07 A WHERE A.CHAPA = TB.CodigoSegurado AND A.ANO = TB.ANO ) AS MES FROM ( SELECT A9.CHAPA AS CodigoSegurado, MAX (A7.ANO) AS ANO, A9.CPF AS CPFSegurado FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A7.ANO) + '-' + CONVERT (VARCHAR(4), A7.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal GROUP BY A9.CHAPA, A9.CPF, A7.TIPOPREV ) AS TB ) AS TB1 LEFT JOIN AFPAI07 A7 ON A7.ANO = TB1.ANO AND A7.MES = TB1.MES AND A7.CHAPA = TB1.CodigoSegurado LEFT JOIN AFPAI09 A9 ON A9.CHAPA = TB1.CodigoSegurado AND A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A9.CODEMP AND T.CODFIRMA = A9.CODFIRMA AND T.CHAPA = A9.CHAPA LEFT JOIN AtosNormativo A ON A.CODEMP = T.CODEMP AND A.CODFIRMA = T.CODFIRMA AND A.ID = T.IdAtosNormativo INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES LEFT JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO WHERE ( A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '' ) AND (( TA.TipoEntidade = 3 AND ( A7.TIPMOVTO = 1 OR A7.TIPMOVTO = 2 OR A7.TIPMOVTO = 22 )) OR (TA.TipoEntidade <> 3)) AND A9.DTNASC IS NOT NULL AND A7.CGFUNCAO IS NOT NULL AND A7.CGFUNCAO <> 0 AND ((A7.ATIVID <> 1) AND ( CONVERT ( DATETIME, CONVERT ( VARCHAR (4), YEAR (A7.DTAADMISSAO)) + '-' + CONVERT ( VARCHAR (4), MONTH (A7.DTAADMISSAO)) + '-01' ) BETWEEN @DataInicial AND @DataFinal OR A7.DTAADMISSAO IS NULL ) OR ( A7.ATIVID = 1 AND ( CONVERT ( DATETIME, CONVERT ( VARCHAR (4), YEAR (A7.DTDEMISSAO)) + '-' + CONVERT ( VARCHAR (4), MONTH (A7.DTDEMISSAO)) + '-01' ) BETWEEN @DataInicial AND @DataFinal ))) ORDER BY TB1.ANO DESC, TB1.MES DESC ", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList

            Return historicoFuncionalSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar o Histórico Funcional!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches the history row for one CHAPA in an exact Ano and Mes, without the latest-month
    ''' step. Here RegimePrevidenciario is the raw TIPOPREV, not the swapped code that
    ''' HistoricoFuncional returns. It returns Nothing on no match or error.
    ''' </summary>
    Public Function VerificaHistoricoFuncionalRPPS(Ano As Integer, Mes As Integer, Codigo As Integer)

        Try
            Dim historicoFuncionalRPPS = banco.Query("SELECT A9.CHAPA AS CodigoNaEntidade, A9.CPF AS CPFSegurado, A7.DTAADMISSAO AS DataIngressoServicoPublico, A7.TIPOPREV AS RegimePrevidenciario, A.Tipo AS TipoAtoNorIngServicoPublico, A.Numero AS NumeroAtoNorIngServicoPublico, A.Ano AS AnoAtoNorIngServicoPublico, A2.CGC AS CNPJEntidade, A7.SECAO AS CodigoSecao, A7.CGFUNCAO AS CodigoCargo, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, A.Tipo AS TipoAtoNormativoPosseCargo, A.Numero AS NumeroAtoNormativoPosseCargo, A.Ano AS AnoAtoNormativoPosseCargo, CASE A7.ATIVID WHEN 0 THEN 1 WHEN 1 THEN 6 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS SituacaoFuncional, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataMovimentacao, A7.CHAPA AS CodigoNaEntidadeMovFun, CASE A7.ATIVID WHEN 0 THEN 1 WHEN 1 THEN 6 WHEN 2 THEN 2 WHEN 3 THEN 3 END AS SituacaoFuncionalMovFun, A7.SECAO AS CodigoSecaoMovFun, A7.CGFUNCAO AS CodigoCargoMovFun, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargoMovFun, A.Tipo AS TipoAtoNormativoPosseCargoMovFun, A.Numero AS NumeroAtoNormativoPosseCargoMovFun, A.Ano AS AnoAtoNormativoPosseCargoMovFun, A7.DTDEMISSAO AS DataDesligamento, A.Tipo AS TipoAtoNormatinoDesligamento, A.Numero AS NumeroAtoNormatinoDesligamento, A.Ano AS AnoAtoNormativoDesligamento FROM AFPAI09 A9 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A9.CODEMP AND T.CODFIRMA = A9.CODFIRMA AND T.CHAPA = A9.CHAPA LEFT JOIN AtosNormativo A ON A.CODEMP = T.CODEMP AND A.CODFIRMA = T.CODFIRMA AND A.ID = T.IdAtosNormativo INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A9.CHAPA = @Codigo AND ( A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '' ) ORDER BY A9.CHAPA", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .codigo = Codigo}).FirstOrDefault
            Return historicoFuncionalRPPS
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns ATIVID from the CHAPA's earliest AFPAI07 row (ascending year, then month), across
    ''' all companies. No rows gives 0 through FirstOrDefault, and an exception also gives 0, so the
    ''' caller cannot tell these cases from a stored 0.
    ''' </summary>
    Public Function RetornaATIVID(Codigo As Integer) As Integer
        Try
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT TOP 1 ATIVID FROM AFPAI07 WHERE CHAPA = @CHAPA ORDER BY ANO ASC, MES ASC", New With {.CHAPA = Codigo}).FirstOrDefault
            Return AR112
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Works like RetornaATIVID but reads the newest row because the order is descending;
    ''' RetornaTIPMOVTOMaior and RetornaDEMRAISMaior follow the same pattern.
    ''' </summary>
    Public Function RetornaATIVIDMaior(Codigo As Integer) As Integer
        Try
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT TOP 1 ATIVID FROM AFPAI07 WHERE CHAPA = @CHAPA ORDER BY ANO DESC, MES DESC", New With {.CHAPA = Codigo}).FirstOrDefault
            Return AR112
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns TIPMOVTO from the CHAPA's earliest AFPAI07 row, or 0 when there is no row or the
    ''' query fails.
    ''' </summary>
    Public Function RetornaTIPMOVTO(Codigo As Integer) As Integer
        Try
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT TOP 1 TIPMOVTO FROM AFPAI07 WHERE CHAPA = @CHAPA ORDER BY ANO ASC, MES ASC", New With {.CHAPA = Codigo}).FirstOrDefault
            Return AR112
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns DEMRAIS from the CHAPA's earliest AFPAI07 row, or 0 when there is no row or the
    ''' query fails.
    ''' </summary>
    Public Function RetornaDEMRAIS(Codigo As Integer) As Integer
        Try
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT TOP 1 DEMRAIS FROM AFPAI07 WHERE CHAPA = @CHAPA ORDER BY ANO ASC, MES ASC", New With {.CHAPA = Codigo}).FirstOrDefault
            Return AR112
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns TIPMOVTO from the CHAPA's newest AFPAI07 row, or 0 when there is no row or the query
    ''' fails.
    ''' </summary>
    Public Function RetornaTIPMOVTOMaior(Codigo As Integer) As Integer
        Try
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT TOP 1 TIPMOVTO FROM AFPAI07 WHERE CHAPA = @CHAPA ORDER BY ANO DESC, MES DESC", New With {.CHAPA = Codigo}).FirstOrDefault
            Return AR112
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns DEMRAIS from the CHAPA's newest AFPAI07 row, or 0 when there is no row or the query
    ''' fails.
    ''' </summary>
    Public Function RetornaDEMRAISMaior(Codigo As Integer) As Integer
        Try
            Dim AR112 As Integer = banco.Query(Of Integer)("SELECT TOP 1 DEMRAIS FROM AFPAI07 WHERE CHAPA = @CHAPA ORDER BY ANO DESC, MES DESC", New With {.CHAPA = Codigo}).FirstOrDefault
            Return AR112
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lists positions (AFPAI06) that have a non-NULL Regime in any month of the range. Career
    ''' columns come from CARREIRASPUBLICAS when IdCarreira matches and are NULL otherwise. DISTINCT
    ''' leaves one row per distinct combination across months.
    ''' </summary>
    Public Function Cargos(DataInicial As String, DataFinal As String)
        Try
            ' Acumulavel maps TipoCargo 1 to 2 and 2 to 3, and sends everything else, NULL
            ' included, to 1. Especial is 6 for TipoCargo 2 and 1 otherwise.
            Dim cargoSelecionado = banco.Query(Of CargosRPPS)("SELECT DISTINCT A2.CGC AS CNPJEntidade, C.ID AS CodigoCarreiraEntidade, c.DESCRICAO AS NomeCarreira, A6.CODFUN AS CodigoCargoEntidade, LTRIM(A6.DESCRICAO) AS NomeCargo, CASE A6.TipoCargo WHEN 1 THEN 2 WHEN 2 THEN 3 WHEN 3 THEN 1 WHEN 4 THEN 1 ELSE 1 END AS Acumulavel, A6.HORAS_SEM AS JornadaTrabalhoSemanal, A6.Regime AS RegimeJuridico, CASE A6.TipoCargo WHEN 2 THEN 6 ELSE 1 END AS Especial FROM AFPAI06 A6 INNER JOIN AFPAI02 A2 ON A2.CODEMP = A6.CODEMP AND A2.CODFIRMA = A6.CODFIRMA AND A2.ANO = A6.ANO AND A2.MES = A6.MES LEFT JOIN CARREIRASPUBLICAS C ON C.CODEMP = A6.CODEMP AND C.CODFIRMA = A6.CODFIRMA AND C.ID = A6.IdCarreira WHERE A6.CODEMP = @Empresa AND A6.CODFIRMA = @Firma AND A6.Regime IS NOT NULL AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A6.ANO) + '-' + CONVERT (VARCHAR(4), A6.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal ORDER BY A6.CODFUN", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList

            Return cargoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Servidores!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches one position by CODFUN within the range as a dynamic row. Here Acumulavel is the raw
    ''' TipoCargo, not the mapped code, and positions with a NULL Regime are not excluded.
    ''' </summary>
    Public Function VerificaCargosRPPS(DataInicial As String, DataFinal As String, CodigoCargoEntidade As Integer)

        Try
            Dim cargosRPPS = banco.Query("SELECT DISTINCT A2.CGC AS CNPJEntidade, C.ID AS CodigoCarreiraEntidade, A6.CODFUN AS CodigoCargoEntidade, LTRIM(A6.DESCRICAO) AS NomeCargo, A6.TipoCargo AS Acumulavel FROM AFPAI06 A6 INNER JOIN AFPAI02 A2 ON A2.CODEMP = A6.CODEMP AND A2.CODFIRMA = A6.CODFIRMA AND A2.ANO = A6.ANO AND A2.MES = A6.MES LEFT JOIN CARREIRASPUBLICAS C ON C.CODEMP = A6.CODEMP AND C.CODFIRMA = A6.CODFIRMA AND C.ID = A6.IdCarreira WHERE A6.CODEMP = @Empresa AND A6.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A6.ANO) + '-' + CONVERT (VARCHAR(4), A6.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal AND A6.CODFUN = @CodigoCargoEntidade ORDER BY A6.CODFUN", New With {.empresa = Empresa, .firma = Firma, .CodigoCargoEntidade = CodigoCargoEntidade, .DataInicial = DataInicial, .DataFinal = DataFinal}).FirstOrDefault

            Return cargosRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Runs the same latest-row-per-dependant query as PessoasDependente, typed as DependentesRPPS,
    ''' with the insured's code aliased CodigoSegurado. Capacidade is not selected.
    ''' </summary>
    Public Function Dependentes(DataInicial As String, DataFinal As String)
        Try
            ' DEPENIR, DEPENSF and DEPTRABALHA give 1 for 'S' and 0 for anything else, so 'N' and
            ' NULL both read as 0.
            Dim dependenteSelecionado = banco.Query(Of DependentesRPPS)("SELECT TB1.*, A8.NOMDEP AS Nome, A8.CPF, A9.DTNASC AS DataNascimentoSegurado, A8.DTNASC AS DataNascimento, CASE A8.SEXO WHEN 'F' THEN 2 WHEN 'M' THEN 1 END AS Sexo, CASE A8.DEPDEFFIS WHEN 'S' THEN 1 ELSE 0 END AS Deficiente, CASE A8.DEPENIR WHEN 'S' THEN 1 ELSE 0 END AS IRRF, CASE A8.DEPENSF WHEN 'S' THEN 1 ELSE 0 END AS SalarioFamilia, CASE A8.DEPTRABALHA WHEN 'S' THEN 1 ELSE 0 END AS Trabalha, CASE A8.TipoDependente WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 WHEN 4 THEN 3 WHEN 6 THEN 8 WHEN 7 THEN 8 WHEN 9 THEN 5 WHEN 10 THEN 10 WHEN 11 THEN 10 WHEN 12 THEN 11 ELSE 99 END AS TipoDependente FROM ( SELECT *, ( SELECT MAX (A.MES) FROM AFPAI08 A WHERE A.CHAPA = TB.CodigoSegurado AND A.CODIGO = TB.CodigoDependente AND A.ANO = TB.ANO ) AS MES FROM ( SELECT A8.CHAPA AS CodigoSegurado, MAX (A8.ANO) AS ANO, A9.CPF AS CPFSegurado, A8.CODIGO AS CodigoDependente FROM AFPAI08 A8 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP AND A9.CODFIRMA = A8.CODFIRMA AND A9.CHAPA = A8.CHAPA WHERE A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A8.ANO) + '-' + CONVERT (VARCHAR(4), A8.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal GROUP BY A8.CHAPA, A9.CPF, A8.CODIGO ) AS TB ) AS TB1 LEFT JOIN AFPAI08 A8 ON A8.ANO = TB1.ANO AND A8.MES = TB1.MES AND A8.CHAPA = TB1.CodigoSegurado AND A8.CODIGO = TB1.CodigoDependente INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP AND A9.CODFIRMA = A8.CODFIRMA AND A9.CHAPA = A8.CHAPA WHERE A8.TipoDependente IS NOT NULL AND A8.TipoDependente IS NOT NULL AND A8.DepDefFis IS NOT NULL AND A8.DTNASC IS NOT NULL AND ( A8.CPF IS NOT NULL AND A8.CPF <> '' ) AND A8.SEXO <> '' ORDER BY TB1.ANO DESC, TB1.MES DESC", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return dependenteSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar os Dependentes!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Narrows the Dependentes query to one insured and one dependant code and returns the newest
    ''' row. Unlike Dependentes, the outer query neither joins AFPAI09 nor requires a CPF, and it
    ''' does not select Deficiente. The Tabela7 join contributes no columns.
    ''' </summary>
    Public Function VerificaDependentesRPPS(DataInicial As String, DataFinal As String, CodigoSegurado As String, CodigoDependente As String)

        Try
            Dim dependentesRPPS = banco.Query("SELECT TB1.*, A8.NOMDEP AS Nome, A8.CPF, A8.DTNASC AS DataNascimento, CASE A8.SEXO WHEN 'F' THEN 2 WHEN 'M' THEN 1 END AS Sexo, CASE A8.DEPENIR WHEN 'S' THEN 1 ELSE 0 END AS IRRF, CASE A8.DEPENSF WHEN 'S' THEN 1 ELSE 0 END AS SalarioFamilia, CASE A8.DEPTRABALHA WHEN 'S' THEN 1 ELSE 0 END AS Trabalha, CASE A8.TipoDependente WHEN 1 THEN 1 WHEN 2 THEN 2 WHEN 3 THEN 3 WHEN 4 THEN 3 WHEN 6 THEN 8 WHEN 7 THEN 8 WHEN 9 THEN 5 WHEN 10 THEN 10 WHEN 11 THEN 10 WHEN 12 THEN 11 ELSE 99 END AS TipoDependente FROM ( SELECT *, ( SELECT MAX (A.MES) FROM AFPAI08 A WHERE A.CHAPA = TB.CodigoSegurado AND A.CODIGO = TB.CodigoDependente AND A.ANO = TB.ANO ) AS MES FROM ( SELECT A8.CHAPA AS CodigoSegurado, MAX (A8.ANO) AS ANO, A9.CPF AS CPFSegurado, A8.CODIGO AS CodigoDependente FROM AFPAI08 A8 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A8.CODEMP AND A9.CODFIRMA = A8.CODFIRMA AND A9.CHAPA = A8.CHAPA WHERE A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma AND A8.CHAPA = @CodigoSegurado AND A8.Codigo = @CodigoDependente AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A8.ANO) + '-' + CONVERT (VARCHAR(4), A8.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal GROUP BY A8.CHAPA, A9.CPF, A8.CODIGO ) AS TB ) AS TB1 LEFT JOIN AFPAI08 A8 ON A8.ANO = TB1.ANO AND A8.MES = TB1.MES AND A8.CHAPA = TB1.CodigoSegurado AND A8.CODIGO = TB1.CodigoDependente LEFT JOIN [FolhaAuxiliar].[dbo].Tabela7 T7 ON T7.CODIGO = A8.TipoDependente WHERE A8.TipoDependente IS NOT NULL AND A8.TipoDependente IS NOT NULL AND A8.DepDefFis IS NOT NULL AND A8.DTNASC IS NOT NULL AND A8.SEXO <> '' ORDER BY TB1.ANO DESC, TB1.MES DESC", New With {.empresa = Empresa, .firma = Firma, .CodigoSegurado = CodigoSegurado, .CodigoDependente = CodigoDependente, .DataInicial = DataInicial, .DataFinal = DataFinal}).FirstOrDefault
            Return dependentesRPPS
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Lists each positive AFPAI12 event value of TIPOPREV 2 insured people for one exact Ano, Mes
    ''' and Movimento. The event description and incrpps flag come from AFPAI03 of the same month,
    ''' and RPPS is 1 when incrpps is 'S' and 0 otherwise. Rows need a non-zero CGFUNCAO and a
    ''' DTNASC, and people with PensaoJudicial set are left out.
    ''' </summary>
    Public Function ComposicaoContribuicaoMensal(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            Dim composicaoContribuicaoSelecionado = banco.Query(Of ComposicaoContribuicoesRPPS)("SELECT DISTINCT A12.Chapa AS CodigoVinculo," & _
            " A2.CGC AS CNPJEntidade," & _
            " A9.NOME," & _
            " A7.CGFUNCAO AS CodigoCargo," & _
            " ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo," & _
            " A12.ANO AS Exercicio," & _
            " A12.MES," & _
            " A3.CODVENDES AS Evento," & _
            " A3.DESRES AS DescricaoEvento," & _
            " CASE A3.incrpps WHEN 'S' THEN 1 ELSE 0 END AS RPPS," & _
            " A12.HVENDES AS Referencia," & _
            " A12.VALVENDES AS Valor," & _
            " A9.CPF," & _
            " A9.DTNASC AS DataNascimento" & _
            " FROM AFPAI12 A12" & _
            " INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA" & _
            " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA" & _
            " LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA" & _
            " LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA" & _
            " INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES" & _
            " INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES" & _
            " WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '')" & _
            " AND A9.DTNASC IS NOT NULL AND A7.ANO = @Ano AND A7.mes = @Mes" & _
            " AND A12.VALVENDES > 0" & _
            " AND A7.CGFUNCAO IS NOT NULL AND A7.CGFUNCAO <> 0 " & _
            " ORDER BY A12.CHAPA ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            Return composicaoContribuicaoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar as Composições das Contribuições Mensal!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the ComposicaoContribuicaoMensal query over AFPAI16 instead of AFPAI12, with identical
    ''' filters and columns.
    ''' </summary>
    Public Function ComposicaoContribuicao13(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            Dim composicaoContribuicaoSelecionado = banco.Query(Of ComposicaoContribuicoesRPPS)("SELECT DISTINCT A16.Chapa AS CodigoVinculo," & _
            " A2.CGC AS CNPJEntidade," & _
            " A9.NOME," & _
            " A7.CGFUNCAO AS CodigoCargo," & _
            " ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo," & _
            " A16.ANO AS Exercicio," & _
            " A16.MES," & _
            " A3.CODVENDES AS Evento," & _
            " A3.DESRES AS DescricaoEvento," & _
            " CASE A3.incrpps WHEN 'S' THEN 1 ELSE 0 END AS RPPS," & _
            " A16.HVENDES AS Referencia," & _
            " A16.VALVENDES AS Valor," & _
            " A9.CPF," & _
            " A9.DTNASC AS DataNascimento" & _
            " FROM AFPAI16 A16" & _
            " INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA" & _
            " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA" & _
            " LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA" & _
           " LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA" & _
           " INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES" & _
           " INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES" & _
           " WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '')" & _
           " AND A9.DTNASC IS NOT NULL AND A7.ANO = @Ano AND A7.mes = @Mes" & _
           " AND A16.VALVENDES > 0" & _
           " AND A7.CGFUNCAO IS NOT NULL AND A7.CGFUNCAO <> 0" & _
           " ORDER BY A16.CHAPA ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            Return composicaoContribuicaoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar as Composições das Contribuições dos Décimo Terceiro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the ComposicaoContribuicaoMensal query over AFPAI20 instead of AFPAI12, with identical
    ''' filters and columns.
    ''' </summary>
    Public Function ComposicaoContribuicaoRescisao(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            Dim composicaoContribuicaoSelecionado = banco.Query(Of ComposicaoContribuicoesRPPS)("SELECT DISTINCT A20.Chapa AS CodigoVinculo," & _
            " A2.CGC AS CNPJEntidade," & _
            " A9.NOME," & _
            " A7.CGFUNCAO AS CodigoCargo," & _
            " ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo," & _
            " A20.ANO AS Exercicio," & _
            " A20.MES," & _
            " A3.CODVENDES AS Evento," & _
            " A3.DESRES AS DescricaoEvento," & _
            " CASE A3.incrpps WHEN 'S' THEN 1 ELSE 0 END AS RPPS," & _
            " A20.HVENDES AS Referencia," & _
            " A20.VALVENDES AS Valor," & _
            " A9.CPF," & _
            " A9.DTNASC AS DataNascimento" & _
            " FROM AFPAI20 A20" & _
            " INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA" & _
            " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA" & _
            " LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA" & _
            " LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA" & _
            " INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES" & _
            " INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP AND A3.CODFIRMA = A20.CODFIRMA AND A3.ANO = A20.ANO AND A3.MES = A20.MES AND A3.CODVENDES = A20.CODVENDES" & _
            " WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.MOVTO = @Movimento AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '')" & _
            " AND A9.DTNASC IS NOT NULL AND A7.ANO = @Ano AND A7.mes = @Mes" & _
            " AND A20.VALVENDES > 0" & _
            " AND A7.CGFUNCAO IS NOT NULL AND A7.CGFUNCAO <> 0" & _
            " ORDER BY A20.CHAPA ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            Return composicaoContribuicaoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar as Composições das Contribuições da Rescisão!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists AFPAI99 absences with ATS = 1 and a RETORNO whose start month falls in the range, for
    ''' TIPOPREV 2 insured people. DataFinal is the day before RETORNO, and the type description
    ''' comes from FolhaAuxiliar RaisCodMot through the inner join, so a CODMOT missing there drops
    ''' the row. The AFPAI07 join has no month condition, so each absence pairs with every monthly
    ''' row of the CHAPA, and DISTINCT folds rows that agree in every selected column.
    ''' </summary>
    Public Function DeducaoTempoContribuicaoAfastamento(DataInicial As String, DataFinal As String)
        Try
            Dim deducaoTempoContribuicaoSelecionado = banco.Query(Of DeducaoTempoContribuicaoRPPS)("SELECT DISTINCT A7.Chapa AS CodigoVinculo, A2.CGC AS CNPJEntidade, A9.NOME, A7.CGFUNCAO AS CodigoCargo, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, A99.INICIO AS DataInicio, DATEADD(DAY, - 1, A99.RETORNO) AS DataFinal, A99.CODMOT AS CodigoTipoDeducao, R.Descricao AS DescricaoTipoDeducao, A9.CPF, A9.DTNASC AS DataNascimento FROM AFPAI99 A99 INNER JOIN AFPAI07 A7 ON A99.CODEMP = A7.CODEMP AND A99.CODFIRMA = A7.CODFIRMA AND A99.CHAPA = A7.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN [FolhaAuxiliar].[dbo].RaisCodMot R ON R.Codigo = A99.CODMOT WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT ( VARCHAR (4), YEAR (A99.INICIO)) + '-' + CONVERT ( VARCHAR (4), MONTH (A99.INICIO)) + '-01' ) BETWEEN @DataInicial AND @DataFinal AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') AND A99.ATS = 1 AND A99.RETORNO IS NOT NULL AND A7.CGFUNCAO IS NOT NULL AND A9.DTNASC IS NOT NULL ORDER BY A7.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList

            Return deducaoTempoContribuicaoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar Deduções do Tempo de Contribuição!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists Faltas rows with TIPOFALTA 2 or ADICIONAL 2, a RETORNO and a start month in range, for
    ''' TIPOPREV 2 insured people. CodigoTipoDeducao is TIPOFALTA itself, and DescricaoTipoDeducao
    ''' is its text for 1 to 13 and NULL otherwise, so a row admitted through ADICIONAL = 2 keeps
    ''' its own TIPOFALTA label. As in the AFPAI99 variant, the AFPAI07 join spans all months of the
    ''' CHAPA and DISTINCT folds the repeats.
    ''' </summary>
    Public Function DeducaoTempoContribuicaoFaltas(DataInicial As String, DataFinal As String)
        Try
            Dim deducaoTempoContribuicaoSelecionado = banco.Query(Of DeducaoTempoContribuicaoRPPS)("SELECT DISTINCT A7.Chapa AS CodigoVinculo," & _
            " A2.CGC AS CNPJEntidade," & _
            " A9.NOME," & _
            " A7.CGFUNCAO AS CodigoCargo," & _
            " ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo," & _
            " F.INICIO AS DataInicio," & _
            " DATEADD(DAY, - 1, F.RETORNO) AS DataFinal," & _
            " F.TIPOFALTA AS CodigoTipoDeducao," & _
            " CASE F.TIPOFALTA" & _
            " WHEN 1 THEN 'Falta Justificada'" & _
            " WHEN 2 THEN 'Falta Injustificada'" & _
            " WHEN 3 THEN 'Abonada'" & _
            " WHEN 4 THEN 'Folga Eleitoral'" & _
            " WHEN 5 THEN 'Nojo'" & _
            " WHEN 6 THEN 'Folga Aniversário'" & _
            " WHEN 7 THEN 'Folga Vacina'" & _
            " WHEN 8 THEN 'DSR'" & _
            " WHEN 9 THEN 'Acidente de Trabalho'" & _
            " WHEN 10 THEN 'Gala'" & _
            " WHEN 11 THEN 'Doação de Sangue'" & _
            " WHEN 12 THEN 'Convocação da Justiça'" & _
            " WHEN 13 THEN 'Suspensão'" & _
            " END AS DescricaoTipoDeducao," & _
            " A9.CPF," & _
            " A9.DTNASC AS DataNascimento" & _
            " FROM Faltas F" & _
            " INNER JOIN AFPAI07 A7 ON F.CODEMP = A7.CODEMP AND F.CODFIRMA = A7.CODFIRMA AND F.CHAPA = A7.CHAPA" & _
            " INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA" & _
            " LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA" & _
            " INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES" & _
            " WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), YEAR(F.INICIO)) + '-' + CONVERT (VARCHAR(4), MONTH(F.INICIO)) + '-01' ) BETWEEN @DataInicial AND @DataFinal" & _
            " AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '')" & _
            " AND F.RETORNO IS NOT NULL" & _
            " AND A9.DTNASC IS NOT NULL" & _
            " AND ( F.TIPOFALTA = 2 OR F.ADICIONAL = 2 )" & _
            " ORDER BY A7.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return deducaoTempoContribuicaoSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar Deduções do Tempo de Contribuição!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists one row per insured, not per event, for AFPAI12 entries in an exact Ano, Mes and
    ''' Movimento. Ano and Mes are concatenated into the SQL as integers, while Empresa, Firma and
    ''' Movimento are bound. For TipoEntidade 3, TIPMOVTO 11 and 13 are excluded, and as in
    ''' HistoricoFuncional a NULL TipoEntidade fails both branches. VerificaRemuneracaoMensal and
    ''' VerificaValoresMensal take the same keys to produce sums for each returned CodigoSegurado.
    ''' </summary>
    Public Function ContribuicoesMensal(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            Dim ContribuicoesSelecionado = banco.Query(Of ContribuicoesRPPS)("SELECT DISTINCT A12.Chapa AS CodigoSegurado, A2.CGC AS CNPJEntidade, A9.NOME, TA.TipoEntidade, A7.TIPMOVTO, A7.CGFUNCAO AS CodigoCargo, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, A12.ANO AS Exercicio, A12.MES, A9.CPF, A9.DTNASC AS DataNascimento FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') AND A7.ANO = " & Ano & " AND A7.mes = " & Mes & " AND A7.CGFUNCAO IS NOT NULL AND A7.CGFUNCAO <> 0 AND A9.DTNASC IS NOT NULL AND (( TA.TipoEntidade = 3 AND A7.TIPMOVTO not in (11,13)) OR (TA.TipoEntidade <> 3)) ORDER BY A12.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento}).ToList
            Return ContribuicoesSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar As Contribuicões Mensal!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the ContribuicoesMensal query over AFPAI16; the filters are the same, with CGFUNCAO IS
    ''' NOT NULL repeated.
    ''' </summary>
    Public Function Contribuicoes13(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            Dim ContribuicoesSelecionado = banco.Query(Of ContribuicoesRPPS)("SELECT DISTINCT A16.Chapa AS CodigoSegurado, A2.CGC AS CNPJEntidade, A9.NOME, TA.TipoEntidade, A7.TIPMOVTO, A7.CGFUNCAO AS CodigoCargo, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, A16.ANO AS Exercicio, A16.MES, A9.CPF, A9.DTNASC AS DataNascimento FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND A7.CGFUNCAO IS NOT NULL AND A9.DTNASC IS NOT NULL AND A7.CGFUNCAO IS NOT NULL AND A7.CGFUNCAO <> 0 AND (( TA.TipoEntidade = 3 AND A7.TIPMOVTO not in (11, 13)) OR (TA.TipoEntidade <> 3)) ORDER BY A16.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento}).ToList
            Return ContribuicoesSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar as Contribuicões de Décimo Terceiro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the ContribuicoesMensal query over AFPAI20; the filters are the same, with CGFUNCAO IS
    ''' NOT NULL repeated.
    ''' </summary>
    Public Function ContribuicoesRescisao(Ano As Integer, Mes As Integer, Movimento As Integer)
        Try
            Dim ContribuicoesSelecionado = banco.Query(Of ContribuicoesRPPS)("SELECT DISTINCT A20.Chapa AS CodigoSegurado, A2.CGC AS CNPJEntidade, A9.NOME, TA.TipoEntidade, A7.TIPMOVTO, A7.CGFUNCAO AS CodigoCargo, ISNULL(T.DataPosse, A7.DTAADMISSAO) AS DataPosseCargo, A20.ANO AS Exercicio, A20.MES, A9.CPF, A9.DTNASC AS DataNascimento FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN TbAudesp TA ON TA.CodEmp = A9.CODEMP AND TA.CodFirma = A9.CODFIRMA LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A7.CODEMP AND T.CODFIRMA = A7.CODFIRMA AND T.CHAPA = A7.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.MOVTO = @Movimento AND A7.TIPOPREV = 2 AND (A9.PensaoJudicial IS NULL OR A9.PensaoJudicial = '') AND A7.ANO = " & Ano & " AND A7.MES = " & Mes & " AND A7.CGFUNCAO IS NOT NULL AND A9.DTNASC IS NOT NULL AND A7.CGFUNCAO IS NOT NULL AND A7.CGFUNCAO <> 0 AND (( TA.TipoEntidade = 3 AND A7.TIPMOVTO not in (11,13)) OR (TA.TipoEntidade <> 3)) ORDER BY A20.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento}).ToList
            Return ContribuicoesSelecionado
        Catch ex As Exception
            MsgBox("Erro ao verificar as Contribuicões de Rescisão!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums VALVENDES of the insured's AFPAI12 events with CODVENDES below 500 for one Ano, Mes and
    ''' Movimento. SUM over zero matching rows is NULL, so the result is Nothing in that case, just
    ''' as it is on error.
    ''' </summary>
    Public Function VerificaRemuneracaoMensal(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)

        Try
            Dim remuneracao = banco.Query(Of String)("SELECT SUM (VALVENDES) AS Remuneracao FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CodigoSegurado AND MOVTO = @Movimento AND CODVENDES < 500 AND ANO = " & Ano & " AND MES = " & Mes & "", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento, .CodigoSegurado = CodigoSegurado}).FirstOrDefault
            Return remuneracao
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sums the same way as VerificaRemuneracaoMensal but over AFPAI16, with the same CODVENDES
    ''' below 500 cut.
    ''' </summary>
    Public Function VerificaRemuneracao13(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)

        Try
            Dim remuneracao = banco.Query(Of String)("SELECT SUM (VALVENDES) AS Remuneracao FROM AFPAI16 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CodigoSegurado AND MOVTO = @Movimento AND CODVENDES < 500 AND ANO = " & Ano & " AND Mes = " & Mes & "", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento, .CodigoSegurado = CodigoSegurado}).FirstOrDefault
            Return remuneracao
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sums the same way as VerificaRemuneracaoMensal but over AFPAI20, with the same CODVENDES
    ''' below 500 cut.
    ''' </summary>
    Public Function VerificaRemuneracaoRescisao(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)

        Try
            Dim remuneracao = banco.Query(Of String)("SELECT SUM (VALVENDES) AS Remuneracao FROM AFPAI20 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CodigoSegurado AND MOVTO = @Movimento AND CODVENDES < 500 AND ANO = " & Ano & " AND MES = " & Mes & "", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento, .CodigoSegurado = CodigoSegurado}).FirstOrDefault
            Return remuneracao
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns one dynamic row of six VALORES sums for the insured, Ano, Mes and Movimento. An
    ''' aggregate without GROUP BY always yields one row, so when nothing matches every field is
    ''' NULL rather than the result being Nothing; Nothing means the query failed.
    ''' </summary>
    Public Function VerificaValoresMensal(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)

        Try

            Dim valores = banco.Query("SELECT SUM (BasePrev) AS BasePatronal, SUM (valor_Patro) AS ValorPatronal, SUM (valor_TXADM) AS TaxaAdministrativa, SUM (TaxaAtuarial) AS ContribuicaoAdicional, SUM (BasePrevFunc) AS BaseFuncional, SUM (Valor_Func) AS ValorFuncional FROM VALORES WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CodigoSegurado AND MOVTO = @Movimento AND ANO = " & Ano & " AND MES = " & Mes & "", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento, .CodigoSegurado = CodigoSegurado}).FirstOrDefault
            Return valores
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the same six sums as VerificaValoresMensal but reads VALORES_13; when nothing
    ''' matches it likewise returns one row of NULLs.
    ''' </summary>
    Public Function VerificaValores13(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)

        Try

            Dim valores = banco.Query("SELECT SUM (BasePrev) AS BasePatronal, SUM (valor_Patro) AS ValorPatronal, SUM (valor_TXADM) AS TaxaAdministrativa, SUM (TaxaAtuarial) AS ContribuicaoAdicional, SUM (BasePrevFunc) AS BaseFuncional, SUM (Valor_Func) AS ValorFuncional FROM VALORES_13 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CodigoSegurado AND MOVTO = @Movimento AND ANO = " & Ano & " AND MES = " & Mes & "", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento, .CodigoSegurado = CodigoSegurado}).FirstOrDefault
            Return valores
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sums only VALORES rows marked Rescisao = 'Sim', returning the six regular sums plus six 13
    ''' sums taken from the same rows. It reads VALORES, not VALORES_13.
    ''' </summary>
    Public Function VerificaValoresRescisao(Ano As Integer, Mes As Integer, Movimento As Integer, CodigoSegurado As String)

        Try

            Dim valores = banco.Query("SELECT SUM (BasePrev) AS BasePatronal, SUM (valor_Patro) AS ValorPatronal, SUM (valor_TXADM) AS TaxaAdministrativa, SUM (TaxaAtuarial) AS ContribuicaoAdicional, SUM (BasePrevFunc) AS BaseFuncional, SUM (Valor_Func) AS ValorFuncional, SUM (BasePrev13) AS BasePatronal13, SUM (valor_Patro13) AS ValorPatronal13, SUM (valor_TXADM13) AS TaxaAdministrativa13, SUM (TaxaAtuarial13) AS ContribuicaoAdicional13, SUM (BasePrev13Func) AS BaseFuncional13, SUM (Valor_Func13) AS ValorFuncional13 FROM VALORES WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @CodigoSegurado AND Rescisao = 'Sim' AND MOVTO = @Movimento AND ANO = " & Ano & " AND MES = " & Mes & "", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento, .CodigoSegurado = CodigoSegurado}).FirstOrDefault
            Return valores
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the first dependant row of the insured from TIPOPREV 2 months in the range where the
    ''' insured is active (ATIVID 0) or was dismissed within the range. Capacidade and IdEstudante
    ''' come with text labels; DEPEST N and S both give IdEstudante 1, T gives 2 and U gives 3. The
    ''' inner Tabela7 join drops dependants whose TipoDependente has no entry there.
    ''' </summary>
    Public Function VerificaContribuicoesRPPS(DataInicial As String, DataFinal As String, CodigoSegurado As String)

        Try
            Dim contribuicoesRPPS = banco.Query("SELECT A8.CHAPA AS CodigoSegurado, A8.CODIGO AS CodigoDependente, A8.NOMDEP AS Nome, A8.DTNASC AS DataNascimento, CASE A8.DepDefFis WHEN 'N' THEN 1 WHEN 'S' THEN 3 END AS Capacidade, CASE A8.DepDefFis WHEN 'N' THEN 'Não' WHEN 'S' THEN 'Sim' END AS DescricaoCapacidade, A8.TipoDependente AS IdGrauParentesco, T7.DESCRICAO AS DescricaoParentesco, CASE A8.DEPEST WHEN 'N' THEN 1 WHEN 'S' THEN 1 WHEN 'T' THEN 2 WHEN 'U' THEN 3 END AS IdEstudante, CASE A8.DEPEST WHEN 'N' THEN 'Não' WHEN 'S' THEN 'Sim(Até Encino Médio)' WHEN 'T' THEN 'Curso Tecnico' WHEN 'U' THEN 'Curso Universitário' END AS DescricaoEstudante FROM AFPAI07 A7 INNER JOIN AFPAI08 A8 ON A8.CODEMP = A7.CODEMP AND A8.CODFIRMA = A7.CODFIRMA AND A8.CHAPA = A7.CHAPA AND A8.ANO = A7.ANO AND A8.MES = A7.MES INNER JOIN [FolhaAuxiliar].[dbo].Tabela7 T7 ON T7.CODIGO = A8.TipoDependente WHERE A8.CODEMP = @Empresa AND A8.CODFIRMA = @Firma AND A7.TIPOPREV = 2 AND A8.CHAPA = @CodigoSegurado AND A8.Codigo = @CodigoDependente AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), A7.ANO) + '-' + CONVERT (VARCHAR(4), A7.MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal AND ((A7.ATIVID = 0) OR ( A7.ATIVID = 1 AND CONVERT ( DATETIME, CONVERT ( VARCHAR (4), YEAR (A7.DTDEMISSAO)) + '-' + CONVERT ( VARCHAR (4), MONTH (A7.DTDEMISSAO)) + '-01' ) BETWEEN @DataInicial AND @DataFinal )) ORDER BY A8.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .CodigoSegurado = CodigoSegurado, .DataInicial = DataInicial, .DataFinal = DataFinal}).FirstOrDefault

            Return contribuicoesRPPS
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the Movimento records of the current Empresa and Firma whose year and month fall in
    ''' the range, ordered by IDTipoCalculo, as a typed list. It returns Nothing on error, with no
    ''' message box.
    ''' </summary>
    Public Function VerificaMovimento(DataInicial As String, DataFinal As String) As List(Of Movimento)
        Try
            Dim movimentoSelecionado = banco.Query(Of Movimento)("SELECT Ano, Mes, Movto AS Movimento, IDTipoCalculo AS TipoCalculo, ID FROM Movimento WHERE CodEmp = @Empresa AND CodFirma = @Firma AND CONVERT ( DATETIME, CONVERT (VARCHAR(4), ANO) + '-' + CONVERT (VARCHAR(4), MES) + '-01' ) BETWEEN @DataInicial AND @DataFinal ORDER BY IDTipoCalculo ", New With {.empresa = Empresa, .firma = Firma, .movimento = Movimento, .DataInicial = DataInicial, .DataFinal = DataFinal}).ToList
            Return movimentoSelecionado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class

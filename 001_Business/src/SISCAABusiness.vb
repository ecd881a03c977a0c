' Stores the SISCAA record in its own table and queries the payroll tables for the employees to
' report in each group: contest admissions, fixed-term hires, pensions, retirements, transfers and
' dismissals. Every method runs SQL through Dapper on the inherited banco connection and filters
' by the company and firm held in [Shared], usually with the year passed in as exercicio. The
' SISCAA table must exist before GetLast, Insert or Update run; VerificaTabelaConcurso reports
' whether it does and CreateTableSisCAA builds it. List queries show a message box and return
' Nothing on any error, while the single-value lookups return Nothing or a fixed fallback without
' telling the user.
Imports Dapper

Public Class SISCAABusiness
    Inherits Connection

    ''' <summary>
    ''' Tells whether the SISCAA table can be queried. The count itself does not affect the result:
    ''' any exception, such as a missing table, gives False, and a successful query gives True even
    ''' when the table is empty.
    ''' </summary>
    Public Function VerificaTabelaConcurso() As Boolean
        Dim Codigos As Integer
        Try
            Codigos = banco.Query(Of Integer)("SELECT COUNT(*) FROM SISCAA").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the SISCAA table with an identity ID as primary key. MAQUINA and USUARIO are NOT
    ''' NULL, which is why Insert and Update always supply them. Returns False on any failure, for
    ''' example when the table already exists.
    ''' </summary>
    Public Function CreateTableSisCAA() As Boolean
        Try
            banco.Execute("CREATE TABLE SISCAA (ID INT NOT NULL IDENTITY (1, 1), Exercicio INT, IDResponsavelInformacoesEletronicaElaborador INT, IDResponsavelInformacoesEletronicaResponsavel INT,  Caminho nvarchar (200), MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Picks the latest record by exercise year first and save time second. For rows (2022, 10:00),
    ''' (2023, 09:00) and (2023, 11:00) it returns the 2023 row saved at 11:00. An empty table gives
    ''' Nothing through FirstOrDefault, and so does a failed query after its message box, so the
    ''' caller cannot tell the two apart.
    ''' </summary>
    Public Function GetLast() As SISCAA

        Dim Register As SISCAA
        Try

            Register = banco.Query(Of SISCAA)("SELECT ID, Exercicio, IDResponsavelInformacoesEletronicaElaborador, IDResponsavelInformacoesEletronicaResponsavel, Caminho FROM SISCAA ORDER BY Exercicio DESC, DATAHORA DESC").FirstOrDefault
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object: a List(Of Funcionario), or Nothing
    ''' after an error. exercicio is used both as the payroll year and as the admission year, so
    ''' only people admitted in that same year are listed. Only functions with PROVIMENTO = 2
    ''' qualify. The LEFT JOINs keep employees that have no admission or contest link, with those
    ''' contest columns left null. DISTINCT merges rows that repeat unchanged across the months of
    ''' the year.
    ''' </summary>
    Public Function ConcursoPublico(exercicio As String)

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT C.ANO AS Exercicio, C.NUMERO AS NumeroProcesso, C.HOMOLOGADO, A6.CODFUN AS Funcao, A6.DESCRICAO AS FuncaoDescricao, A6.VAGAS, C.DATA AS DataInicio, C.ProrrogadoData AS DataProrrogado, A9.CHAPA AS CODIGO, A9.NOME, A9.PIS, A7.DTAADMISSAO AS DATAADMISSAO, T.ClassificacaoConcurso, T.IdConcurso FROM AFPAI07 A7 INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO AND A6.PROVIMENTO = 2 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN TrabalhadorAdmissao T ON T.CODEMP = A9.CODEMP AND T.CODFIRMA = A9.CODFIRMA AND T.CHAPA = A9.CHAPA LEFT JOIN CONCURSO C ON C.ID = T.IdConcurso WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND YEAR (A7.DTAADMISSAO) = @DataAdmissao", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, .DataAdmissao = exercicio}).ToList
            Return Register
        Catch ex As Exception
            MsgBox("Erro ao verificar os Concursos Publicos!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Vacancy lookup for the employee's function code. The year and month come from [Shared], not
    ''' from the employee.
    ''' </summary>
    Public Function VerificaVagas(funcionario As Funcionario)

        Try

            ' The vacancies of the function that month. It gives 0 when the function has no row
            ' for that month.
            Dim vagas = banco.Query(Of Int32)("SELECT ISNULL(SUM(VAGAS), 0) FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODFUN = @Funcao", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, .Funcao = funcionario.CGFUNCAO}).SingleOrDefault
            Return vagas

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Counts SISCAA rows with this ID. Because ID is the primary key, the result is 0 or 1. On any
    ''' error it returns 1, the same as when the ID is found.
    ''' </summary>
    Public Function VerificaCodigo(codigoBanco As String) As Integer

        Try
            Dim Codigos As Int32
            Codigos = banco.Query(Of Int32)("SELECT COUNT(*) FROM SISCAA WHERE ID = @ID", New With {.ID = codigoBanco}).SingleOrDefault
            Return Codigos

        Catch ex As Exception
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' Stores a new record. ID is left out because the identity column assigns it.
    ''' </summary>
    Public Function Insert(siscaa As SISCAA) As Boolean

        Try

            ' The time is written as yyyy-MM-ddTHH:mm:ss with the invariant culture, so SQL Server
            ' reads it the same way under any regional or language setting. Seconds are the finest
            ' unit stored.
            Dim registro As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters takes the properties of siscaa as the named parameters, and the
            ' audit values added below join them.
            Dim parametros As New DynamicParameters(siscaa)
            parametros.Add("Maquina", Environment.MachineName)
            ' Appending "" turns a Nothing user into an empty string, which keeps the NOT NULL
            ' USUARIO column satisfied.
            parametros.Add("Usuario", [Shared].Usuario & "")
            parametros.Add("DataHora", registro)
            banco.Execute("INSERT INTO SISCAA (Exercicio, IDResponsavelInformacoesEletronicaElaborador, IDResponsavelInformacoesEletronicaResponsavel, Caminho, MAQUINA, USUARIO, DATAHORA) VALUES (@Exercicio, @IDResponsavelInformacoesEletronicaElaborador, @IDResponsavelInformacoesEletronicaResponsavel, @Caminho, @Maquina, @Usuario, @DataHora )", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Overwrites the record whose ID comes from siscaa.ID and stamps it again with the current
    ''' machine, user and time. The statement's row count is ignored, so an ID that matches no row
    ''' still returns True.
    ''' </summary>
    Public Function Update(siscaa As SISCAA) As Boolean

        Try

            Dim registro As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(siscaa)
            parametros.Add("Usuario", [Shared].Usuario & "")
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", registro)
            banco.Execute("UPDATE SISCAA SET Exercicio = @Exercicio, IDResponsavelInformacoesEletronicaElaborador = @IDResponsavelInformacoesEletronicaElaborador, IDResponsavelInformacoesEletronicaResponsavel = @IDResponsavelInformacoesEletronicaResponsavel , Caminho = @Caminho, USUARIO = @Usuario, MAQUINA = @Maquina, DATAHORA = @DataHora WHERE  ID = @ID", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Lists fixed-term hires, meaning functions with PROVIMENTO = 5, admitted in the [Shared].Ano
    ''' year. The INNER JOIN to TrabalhadorAdmissao drops employees that have no admission record,
    ''' while contest columns stay null when no contest is linked.
    ''' </summary>
    Public Function VerificaTempoDeterminado()

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT C.Id, C.IDATOSNORMATIVO, A9.CHAPA AS CODIGO, A6.CODFUN AS FUNCAO, A6.DESCRICAO AS FuncaoDescricao,C.NUMERO,C.VALIDADE, C.Data, A9.NOME, A9.PIS, A7.DTAADMISSAO AS DATAADMISSAO FROM AFPAI07 A7 INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO AND A6.PROVIMENTO = 5 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN TrabalhadorAdmissao T ON T.CODEMP = A9.CODEMP AND T.CODFIRMA = A9.CODFIRMA AND T.CHAPA = A9.CHAPA LEFT JOIN CONCURSO C ON C.ID = T.IdConcurso WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND YEAR (A7.DTAADMISSAO) = @Ano", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, .DataAdmissao = [Shared].Ano}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar o Tempo Determinado!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Same selection as VerificaTempoDeterminado, plus a LEI text built from the contest's
    ''' normative act. Numero 12, Ano 2021 and Descricao "X" give "12/2021 X". When no act is
    ''' linked, the concatenation with NULL makes LEI null.
    ''' </summary>
    Public Function TempoDeterminado()
        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT C.Id, C.IDATOSNORMATIVO, A9.CHAPA AS CODIGO, A6.CODFUN AS FUNCAO, A6.DESCRICAO AS FuncaoDescricao, C.NUMERO, A.Numero  + '/' + CONVERT (VARCHAR(10), A.Ano)  + ' ' + A.Descricao AS LEI, C.VALIDADE, C.Data, A9.NOME, A9.PIS, A7.DTAADMISSAO AS DATAADMISSAO FROM AFPAI07 A7 INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO AND A6.PROVIMENTO = 5 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN TrabalhadorAdmissao T ON T.CODEMP = A9.CODEMP AND T.CODFIRMA = A9.CODFIRMA AND T.CHAPA = A9.CHAPA LEFT JOIN CONCURSO C ON C.ID = T.IdConcurso LEFT JOIN AtosNormativo A ON A.ID = C.IDATOSNORMATIVO WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND YEAR (A7.DTAADMISSAO) = @Ano", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, .DataAdmissao = [Shared].Ano}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar o Tempo Determinado!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Builds the same number/year description text for one act. Single throws when the ID matches
    ''' no row or more than one, and that case, like any other error, returns Nothing.
    ''' </summary>
    Public Function AlimentaLei(id As String)

        Try
            Dim Lei = banco.Query(Of String)("SELECT A.Numero + '/' + CONVERT (VARCHAR(10), A.Ano) + ' ' + A.Descricao AS LEI FROM AtosNormativo A WHERE ID = @Id", New With {[Shared].Empresa, [Shared].Firma, .Id = id}).Single
            Return Lei


        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns an untyped Dapper row with Ano, Numero and IdAtosNormativo, or Nothing when the
    ''' contest does not belong to the current company and firm or the query fails.
    ''' </summary>
    Public Function Concurso(IdConcurso As String)

        Try
            Dim Result = banco.Query("SELECT Ano, Numero, IdAtosNormativo FROM Concurso WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND Id= @Id", New With {[Shared].Empresa, [Shared].Firma, .Id = IdConcurso}).FirstOrDefault
            Return Result

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists employees whose movement type is 6 or 10 in the given year and who have no
    ''' PensaoJudicial value. The result is a List(Of Funcionario) returned as Object.
    ''' </summary>
    Public Function Pensao(exercicio As String)

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME, A9.PIS, A7.DTAADMISSAO AS DataAdmissao, A7.FUNCDESCR " &
                                                        "FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND " &
                                                        "A9.CHAPA = A7.CHAPA " &
                                                        "LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND " &
                                                        "A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO AND A6.PROVIMENTO = 4 " &
                                                        "WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A9.PensaoJudicial IS NULL AND ( A7.TIPMOVTO = 6 OR A7.TIPMOVTO = 10 )", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar a Pensão!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Reads the process number from the employee's December row with movement type 6 or 10. The
    ''' result is an untyped row, or Nothing when no such row exists or the query fails.
    ''' </summary>
    Public Function VerificaNumeroProcesso(Codigo As Int32, exercicio As String)
        Try
            Dim Processo = banco.Query("SELECT NrProcessoSisCAA FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = 12 AND (TIPMOVTO = 6 OR TIPMOVTO = 10) AND CHAPA = @Codigo", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, Codigo}).FirstOrDefault
            Return Processo

        Catch ex As Exception
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' The contest is joined by company, firm and year rather than by ID. An employee therefore
    ''' gets one row for each contest of that year with a different year or observation, and gets
    ''' null contest columns when there is none.
    ''' </summary>
    Public Function PensaoEmenda70(exercicio As String)

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT C.ANO AS EXERCICIO, A9.CHAPA AS CODIGO, A9.NOME, A9.PIS, A7.DTAADMISSAO AS DataAdmissao, A7.NrRegistroSisCAA AS NUMERO, A7.FUNCDESCR, C.OBSERVACAO FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN CONCURSO C ON C.CODEMP = A7.CODEMP AND C.CODFIRMA = A7.CODFIRMA AND C.ANO = A7.ANO WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND ( A7.TIPMOVTO = 6 OR A7.TIPMOVTO = 10 )", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar a Pensão Emenda 70!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Lists retirements: movement type 7 with the dismissal year equal to exercicio. The CASE
    ''' turns a null process number into an empty string. The rule description comes from
    ''' RegrasAposentadoria in the FolhaAuxiliar database and stays null when no rule matches.
    ''' </summary>
    Public Function Aposentadoria(exercicio As String)

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME, A9.PIS, A7.DTDEMISSAO AS DataDemissao, CASE WHEN A7.NrProcessoSisCAA <> '' AND A7.NrProcessoSisCAA IS NOT NULL THEN A7.NrProcessoSisCAA ELSE '' END AS NumeroProcesso, A7.NrRegistroSisCAA AS NumeroRegistro, A6.CODFUN AS Funcao, A6.DESCRICAO AS FuncaoDescricao, R.Descricao as RegraAposentadoriaSisCAA FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO LEFT JOIN [FolhaAuxiliar].[dbo].RegrasAposentadoria R ON R.ID = A7.RegraAposentadoriaSisCAA WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND YEAR (A7.DTDEMISSAO) = @Demissao AND (A7.TIPMOVTO = 7)", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, .Demissao = exercicio}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar a Aposentadoria!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Process number, registration number and retirement rule text from the employee's December
    ''' row with movement type 7. The result is an untyped row, or Nothing.
    ''' </summary>
    Public Function VerificaTCEAposentadoria(Codigo As Int32, exercicio As String)
        Try
            Dim Processo = banco.Query("SELECT A7.NrProcessoSisCAA, A7.NrRegistroSisCAA, R.Descricao AS RegraAposentadoriaSisCAA FROM AFPAI07 A7 LEFT JOIN [FolhaAuxiliar].[dbo].RegrasAposentadoria R ON R.ID = A7.RegraAposentadoriaSisCAA WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = 12 AND (TIPMOVTO = 7) AND CHAPA = @Codigo", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, Codigo}).FirstOrDefault
            Return Processo

        Catch ex As Exception
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Same lookup as VerificaTCEAposentadoria, but for movement type 8, with the code taken from
    ''' funcionario.Codigo.
    ''' </summary>
    Public Function VerificaTCETransferencia(funcionario As Funcionario, exercicio As String)
        Try
            Dim Processo = banco.Query("SELECT A7.NrProcessoSisCAA, A7.NrRegistroSisCAA, R.Descricao AS RegraAposentadoriaSisCAA FROM AFPAI07 A7 LEFT JOIN [FolhaAuxiliar].[dbo].RegrasAposentadoria R ON R.ID = A7.RegraAposentadoriaSisCAA WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = 12 AND (TIPMOVTO = 8) AND CHAPA = @Codigo", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, funcionario.Codigo}).FirstOrDefault
            Return Processo

        Catch ex As Exception
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Same December, movement type 8 row as VerificaTCETransferencia, but it returns the stored
    ''' RegraAposentadoriaSisCAA ID instead of the rule description.
    ''' </summary>
    Public Function VerificaTCE(funcionario As Funcionario, exercicio As String)

        Try
            Dim Processo = banco.Query("SELECT NrProcessoSisCAA,NrRegistroSisCAA,RegraAposentadoriaSisCAA FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = 12 AND (TIPMOVTO = 8) AND CHAPA = @Codigo", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, funcionario.Codigo}).FirstOrDefault
            Return Processo

        Catch ex As Exception
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Lists movement type 8 with ATIVID = 1 whose dismissal year equals exercicio. demrais is
    ''' returned as Desligamento, and a missing rule leaves the rule description null.
    ''' </summary>
    Public Function ReformaTransferencia(exercicio As String)
        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME, A9.PIS, A7.DTDEMISSAO AS DataDemissao, A7.demrais AS Desligamento, A7.NrProcessoSisCAA AS NumeroProcesso, A7.NrRegistroSisCAA AS NumeroRegistro, R.Descricao AS RegraAposentadoriaSisCAA FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN [FolhaAuxiliar].[dbo].RegrasAposentadoria R ON R.ID = A7.RegraAposentadoriaSisCAA WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND YEAR (A7.DTDEMISSAO) = @DEMISSAO AND ATIVID = 1 AND (A7.TIPMOVTO = 8)", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, .Demissao = exercicio}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar a Reforma Transferência!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Uses the same filter as ReformaTransferencia, adding the movement type, the raw rule ID and
    ''' contest data joined by year. As in PensaoEmenda70, more than one contest in that year can
    ''' repeat an employee.
    ''' </summary>
    Public Function ComplementacaoAposentadoriaPensao(exercicio As String)

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT A9.CHAPA AS CODIGO, C.ANO AS EXERCICIO, A9.NOME, A9.PIS, A7.DTDEMISSAO AS DataDemissao, A7.demrais AS Desligamento, A7.NrProcessoSisCAA AS NumeroProcesso, A7.NrRegistroSisCAA AS NumeroRegistro, A7.FUNCDESCR, A7.TIPMOVTO AS TipoMovimento, A7.RegraAposentadoriaSisCAA, C.OBSERVACAO FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN CONCURSO C ON C.CODEMP = A7.CODEMP AND C.CODFIRMA = A7.CODFIRMA AND C.ANO = A7.ANO WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND YEAR (A7.DTDEMISSAO) = @DEMISSAO AND ATIVID = 1 AND (A7.TIPMOVTO = 8)", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, .Demissao = exercicio}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar a Complementecao Aposentadoria!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Lists employees dismissed in exercicio and taken from the [Shared].Mes payroll month. The
    ''' INNER JOIN to TrabalhadorAdmissao requires an admission record, and the CASE turns a null
    ''' process number into an empty string.
    ''' </summary>
    Public Function BaixaTempoDeterminado(exercicio As String)

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT A9.CHAPA AS CODIGO, A6.CODFUN AS Funcao, A6.DESCRICAO AS FuncaoDescricao, C.NUMERO AS NumeroConcurso, A7.SECAO, CASE WHEN A7.NrProcessoSisCAA <> '' AND A7.NrProcessoSisCAA IS NOT NULL THEN A7.NrProcessoSisCAA ELSE '' END AS NumeroProcesso, A9.NOME, A9.PIS, A7.DTAADMISSAO AS DataAdmissao, A7.DTDEMISSAO AS DataDemissao " &
                                                        "FROM AFPAI07 A7 " &
                                                        "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " &
                                                        "LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO " &
                                                        "INNER JOIN TrabalhadorAdmissao T ON T.CODEMP = A9.CODEMP AND T.CODFIRMA = A9.CODFIRMA AND T.CHAPA = A9.CHAPA " &
                                                        "LEFT JOIN CONCURSO C ON C.ID = T.IdConcurso " &
                                                        "WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND YEAR (A7.DTDEMISSAO) = @DEMISSAO  AND A7.MES = @MES", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, .Demissao = exercicio, [Shared].Mes}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar a Baixa Tempo Determinado!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Runs the same selection as BaixaTempoDeterminado; only the error message differs.
    ''' </summary>
    Public Function BaixaConcursoPublico(exercicio As String)

        Try
            Dim Register = banco.Query(Of Funcionario)("SELECT DISTINCT A9.CHAPA AS CODIGO, A6.CODFUN AS Funcao, A6.DESCRICAO AS FuncaoDescricao, C.NUMERO AS NumeroConcurso, A7.SECAO, CASE WHEN A7.NrProcessoSisCAA <> '' AND A7.NrProcessoSisCAA IS NOT NULL THEN A7.NrProcessoSisCAA ELSE '' END AS NumeroProcesso, A9.NOME, A9.PIS, A7.DTAADMISSAO AS DataAdmissao, A7.DTDEMISSAO AS DataDemissao FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN TrabalhadorAdmissao T ON T.CODEMP = A9.CODEMP AND T.CODFIRMA = A9.CODFIRMA AND T.CHAPA = A9.CHAPA LEFT JOIN CONCURSO C ON C.ID = T.IdConcurso WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND YEAR (A7.DTDEMISSAO) = @DEMISSAO AND A7.MES = @MES", New With {[Shared].Empresa, [Shared].Firma, .Ano = exercicio, .Demissao = exercicio, [Shared].Mes}).ToList
            Return Register

        Catch ex As Exception
            MsgBox("Erro ao verificar a Baixa Concurso Público!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function
End Class

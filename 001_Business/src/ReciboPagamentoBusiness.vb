Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary>
''' Every method runs its own query through the banco connection and maps the rows with Dapper.
''' Company, firm and (in most queries) movement come from the Empresa, Firma and Movimento values
''' in scope, not from the method's parameters. The un-suffixed methods read AFPAI12, the _13
''' methods read AFPAI16 and the _REC methods read AFPAI20, all with otherwise parallel SQL. Each
''' method catches any exception: VerificaFiltro and Filtro then return False, VerificaCodTabela21
''' returns 0, and the rest return Nothing, so callers must check for Nothing before using the
''' result.
''' </summary>
Public Class ReciboPagamentoBusiness
    Inherits Connection

    ''' <summary>
    ''' Lists the employees that have AFPAI12 rows for the current company, firm and movement, with
    ''' personal, job and bank data. There is no As clause, so callers get the List back as Object.
    ''' The order is (sqlano, sql1), the reverse of the _13 and _REC variants, so positional calls
    ''' must not be copied between them.
    ''' </summary>
    Public Function VerificaTodosFuncionario(ByVal sqlano As String, ByVal sql1 As String)

        'Busca dados pela variável banco//
        Try
            ' sqlano is spliced between two ANDs, so it must be one complete boolean condition on
            ' A12 (for example a comparison on A12.ANO and A12.MES). An empty string produces "AND
            ' AND" and the query fails. sql1 is appended after the MOVTO test, so it must be empty
            ' or start with AND or ORDER BY. AFPAI12 holds one row per item code per employee, and
            ' none of those codes is selected, so DISTINCT collapses an employee's item rows to
            ' one row per employee and period. The LEFT JOINs keep employees with no AFPAI04 or
            ' Bancos match; their bank columns come back null.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.COD_BANCO + ' - ' + B.NOME AS BancoDescricao, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND " & sqlano & " AND A12.MOVTO = @Movimento " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento}).ToList()

            Return query
        Catch ex As Exception
            ' Any failure, including a malformed sqlano or sql1 fragment, turns into Nothing
            ' rather than an empty list.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same result shape as VerificaTodosFuncionario, but taken from AFPAI16 rows. The parameters
    ''' come in the order (sql1, sqlano).
    ''' </summary>
    Public Function VerificaTodosFuncionario_13(ByVal sql1 As String, ByVal sqlano As String) As List(Of ReciboPagamento)

        'Busca dados pela variável banco//
        Try
            ' The same splicing rules apply: sqlano must be a full condition on A16 columns, and
            ' sql1 must be empty or begin with AND. DISTINCT merges the per-item AFPAI16 rows into
            ' one row per employee and period.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.COD_BANCO + ' - ' + B.NOME AS BancoDescricao, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND " & sqlano & " AND A16.MOVTO = @Movimento " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same result shape again, driven by AFPAI20 rows. The parameters come in the order (sql1,
    ''' sqlano), like the _13 variant.
    ''' </summary>
    Public Function VerificaTodosFuncionario_REC(ByVal sql1 As String, ByVal sqlano As String) As List(Of ReciboPagamento)

        'Busca dados pela variável banco//
        Try
            ' sqlano must reference the A20 alias, because that is the only period-bearing table
            ' named in the FROM. A fragment written for A12 or A16 fails here and yields Nothing.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.COD_BANCO + ' - ' + B.NOME AS BancoDescricao, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A20.ANO, A20.MES FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND " & sqlano & " AND A20.MOVTO = @Movimento " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the header data for one employee in one period. Every filter is a bound parameter,
    ''' so no SQL fragment is needed.
    ''' </summary>
    Public Function VerificaFuncionario(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        'Busca dados pela variável banco//
        Try
            ' The result is a list even though CHAPA, ANO and MES are all fixed. DISTINCT already
            ' reduces the item rows to one, but several rows can still come back if AFPAI09 holds
            ' more than one record for the same CHAPA or AFPAI04 joins to several banks.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.COD_BANCO + ' - ' + B.NOME AS BancoDescricao, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.ANO = @Ano AND A12.MES = @Mes ", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Codigo = Codigo, .Ano = Ano, .Mes = Mes}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The per-employee lookup on AFPAI16. Apart from the table, the SQL and result columns match
    ''' VerificaFuncionario.
    ''' </summary>
    Public Function VerificaFuncionario_13(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        Try
            ' The order of members in the anonymous parameter object differs from the mensal
            ' version. That is harmless, because Dapper binds by name (@Ano, @Mes, @Codigo), not
            ' by position.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.COD_BANCO + ' - ' + B.NOME AS BancoDescricao, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = Codigo}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The per-employee lookup on AFPAI20, with the same column set and filters as the other two.
    ''' </summary>
    Public Function VerificaFuncionario_REC(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.COD_BANCO + ' - ' + B.NOME AS BancoDescricao, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A20.ANO, A20.MES FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.MOVTO = @Movimento AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.CHAPA = @Codigo ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = Codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' An extended per-employee header that adds social-security type, RAIS link, salary band, FGTS
    ''' date and the four lookup descriptions. It reads AFPAI12.
    ''' </summary>
    Public Function VerificaFuncionarioGERA_TP3(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)

        'Busca dados pela variável banco//
        Try
            ' LocalTrabalho, RHControle and Especialidade are LEFT JOINed by their codes, so a
            ' missing lookup row just leaves its description null. The RHResp join also requires
            ' E.Funcao = A7.CGFUNCAO. DescricaoRHResponsavel is therefore filled only when the
            ' Especialidade row matched and belongs to the employee's own function code. The bank
            ' name comes from A4.NomBCO here rather than from the Bancos table.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.TipoPrev, A7.VincRais, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.NomBCO AS NomeBanco, A7.AGENCIA, A7.NROCONTA, A7.FxSal AS FaixaSalarial, A7.DtaAdmissao AS DataAdmissao, A7.LocalTrabalho, L.Nome AS DescricaoLocalTrabalho, A7.Especialidade, E.Nome AS DescricaoEspecialidade, A7.RhResp AS RHResponsavel, RR.Nome AS DescricaoRHResponsavel, A7.RHControle, R.Nome AS DescricaoRHControle, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, A7.FxSalFuncaoComissao, A7.DTFGTS FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN LocalTrabalho L ON L.LocalTrabalho = A7.LocalTrabalho LEFT JOIN RHControle R ON R.RHControle = A7.RHControle LEFT JOIN Especialidade E ON E.Especialidade = A7.Especialidade LEFT JOIN RHResp RR ON RR.RHResp = A7.RHResp AND E.Funcao = A7.CGFUNCAO WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The same extended header as VerificaFuncionarioGERA_TP3, read from AFPAI16.
    ''' </summary>
    Public Function VerificaFuncionarioGERA_TP3_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)

        'Busca dados pela variável banco//
        Try
            ' The joins and the RHResp-to-Especialidade coupling are identical to the AFPAI12
            ' version. Only the driving table and alias change.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.TipoPrev, A7.VincRais, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.NomBCO AS NomeBanco, A7.AGENCIA, A7.NROCONTA, A7.FxSal AS FaixaSalarial, A7.DtaAdmissao AS DataAdmissao, A7.LocalTrabalho, L.Nome AS DescricaoLocalTrabalho, A7.Especialidade, E.Nome AS DescricaoEspecialidade, A7.RhResp AS RHResponsavel, RR.Nome AS DescricaoRHResponsavel, A7.RHControle, R.Nome AS DescricaoRHControle, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, A7.FxSalFuncaoComissao, A7.DTFGTS FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN LocalTrabalho L ON L.LocalTrabalho = A7.LocalTrabalho LEFT JOIN RHControle R ON R.RHControle = A7.RHControle LEFT JOIN Especialidade E ON E.Especialidade = A7.Especialidade LEFT JOIN RHResp RR ON RR.RHResp = A7.RHResp AND E.Funcao = A7.CGFUNCAO WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The same extended header read from AFPAI20. Its rows map into the same ReciboPagamento
    ''' properties as the other two.
    ''' </summary>
    Public Function VerificaFuncionarioGERA_TP3_REC(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.TipoPrev, A7.VincRais, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.NomBCO AS NomeBanco, A7.AGENCIA, A7.NROCONTA, A7.FxSal AS FaixaSalarial, A7.DtaAdmissao AS DataAdmissao, A7.LocalTrabalho, L.Nome AS DescricaoLocalTrabalho, A7.Especialidade, E.Nome AS DescricaoEspecialidade, A7.RhResp AS RHResponsavel, RR.Nome AS DescricaoRHResponsavel, A7.RHControle, R.Nome AS DescricaoRHControle, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, A7.FxSalFuncaoComissao, A7.DTFGTS FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN LocalTrabalho L ON L.LocalTrabalho = A7.LocalTrabalho LEFT JOIN RHControle R ON R.RHControle = A7.RHControle LEFT JOIN Especialidade E ON E.Especialidade = A7.Especialidade LEFT JOIN RHResp RR ON RR.RHResp = A7.RHResp AND E.Funcao = A7.CGFUNCAO WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.MOVTO = @Movimento AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The multi-employee form of the extended header for AFPAI12. Ano and Mes are bound, and only
    ''' sql1 is spliced.
    ''' </summary>
    Public Function VerificaTodosFuncionarioGERA_TP3(ByVal sql1 As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        'Busca dados pela variável banco//
        Try
            ' This variant selects the lookup codes but none of their descriptions, nor NomeBanco
            ' or BancoDescricao. Bancos is joined but no column from it is selected. sql1 follows
            ' "@Mes " directly, so it must be empty or start with AND or ORDER BY.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.TipoPrev, A7.VincRais, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A7.AGENCIA, A7.NROCONTA, A7.FxSal AS FaixaSalarial, A7.DtaAdmissao AS DataAdmissao, A7.LocalTrabalho, A7.Especialidade, A7.RhResp AS RHResponsavel, A7.RHControle, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, A7.FxSalFuncaoComissao, A7.DTFGTS FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.ANO = @Ano AND A12.MES = @Mes " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = Ano, .Mes = Mes}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The multi-employee extended header for AFPAI16. It has the same reduced column set as the
    ''' AFPAI12 version.
    ''' </summary>
    Public Function VerificaTodosFuncionarioGERA_TP3_13(ByVal sql1 As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        'Busca dados pela variável banco//
        Try
            ' As with the other bulk queries, DISTINCT turns the per-item rows of AFPAI16 into one
            ' row per employee.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.TipoPrev, A7.VincRais, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A7.AGENCIA, A7.NROCONTA, A7.FxSal AS FaixaSalarial, A7.DtaAdmissao AS DataAdmissao, A7.LocalTrabalho, A7.Especialidade, A7.RhResp AS RHResponsavel, A7.RHControle, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, A7.FxSalFuncaoComissao, A7.DTFGTS FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A16.ANO = @Ano AND A16.MES = @Mes " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = Ano, .Mes = Mes}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The multi-employee extended header for AFPAI20.
    ''' </summary>
    Public Function VerificaTodosFuncionarioGERA_TP3_REC(ByVal sql1 As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        'Busca dados pela variável banco//
        Try
            ' Unlike the AFPAI12 and AFPAI16 versions, this one also returns BancoDescricao built
            ' from COD_BANCO and the Bancos name. Code that relies on that property must handle it
            ' being null when called through the other two.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.TipoPrev, A7.VincRais, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A4.COD_BANCO, A4.COD_BANCO + ' - ' + B.NOME AS BancoDescricao, A7.AGENCIA, A7.NROCONTA, A7.FxSal AS FaixaSalarial, A7.DtaAdmissao AS DataAdmissao, A7.LocalTrabalho, A7.Especialidade, A7.RhResp AS RHResponsavel, A7.RHControle, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsal_fc_calc, A7.MostrarSegunda, A7.FxSalFuncaoComissao, A7.DTFGTS FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA LEFT JOIN AFPAI04 A4 ON A4.CODEMPRESA = A7.CODEMP AND A4.CODBANCO = A7.BCOPAGTO LEFT JOIN [FolhaAuxiliar].[dbo].Bancos B ON B.ID = A4.COD_BANCO WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.MOVTO = @Movimento AND A20.ANO = @Ano AND A20.MES = @Mes " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Ano = Ano, .Mes = Mes}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists the pay items of one employee for a period from AFPAI12, including the incidence flags
    ''' from AFPAI03. The function has no As clause, so the list is returned as Object.
    ''' </summary>
    Public Function VerificaItemCalculoGERA_TP3(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            ' The INNER JOIN to AFPAI03 requires a definition row for the same company, firm,
            ' year, month and item code. An item without one is left out of the result. Rows come
            ' back ordered by item code. There is no DISTINCT, so each AFPAI12 row that matches
            ' yields one entry.
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A12.CHAPA AS CODIGO, A12.CODVENDES AS Item, A3.DESRES AS Descricao, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.ANO, A12.MES, A3.CODTAB, A3.INCINSS, A3.INCIRRF, A3.INCFGTS, A3.SalarioBase, A3.IncRPPS FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The same item listing with incidence flags, read from AFPAI16.
    ''' </summary>
    Public Function VerificaItemCalculoGERA_TP3_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A16.CHAPA AS CODIGO, A16.CODVENDES AS Item, A3.DESRES AS Descricao, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.ANO, A16.MES, A3.CODTAB, A3.INCINSS, A3.INCIRRF, A3.INCFGTS, A3.SalarioBase, A3.IncRPPS FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento ORDER BY A16.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The same item listing with incidence flags, read from AFPAI20.
    ''' </summary>
    Public Function VerificaItemCalculoGERA_TP3_REC(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A20.CHAPA AS CODIGO, A20.CODVENDES AS Item, A3.DESRES AS Descricao, A20.HVENDES AS Horas, A20.VALVENDES AS Valor, A20.ANO, A20.MES, A3.CODTAB, A3.INCINSS, A3.INCIRRF, A3.INCFGTS, A3.SalarioBase, A3.IncRPPS FROM AFPAI20 A20 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP AND A3.CODFIRMA = A20.CODFIRMA AND A3.ANO = A20.ANO AND A3.MES = A20.MES AND A3.CODVENDES = A20.CODVENDES WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.CHAPA = @Codigo AND A20.MOVTO = @Movimento ORDER BY A20.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists the records matching the AFPAI06 provision code 7 for the period, with address and
    ''' section description. Ano and Mes are not parameters of this method; the values bound are
    ''' whichever Ano and Mes are in scope outside it.
    ''' </summary>
    Public Function VerificaEstagiario(ByVal sql As String) As List(Of ReciboPagamento)
        Try
            ' sql is appended straight after "PROVIMENTO = 7" with no space, so a non-empty
            ' fragment must begin with a space, for example " AND A7.CHAPA = ...". DTNASC is not
            ' aliased here, so Dapper can only map it to a property named DTNASC, not to
            ' DataNascimento. All four joins are INNER, so a record missing its AFPAI06, AFPAI09
            ' or AFPAI35 row is dropped.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.CPF, A9.RG, A9.DTNASC, A7.SECAO, A35.DESCRICAO, A9.ENDERECO, A9.NUMERO, A9.CIDADE, A9.UF, A7.NROCONTA, A7.AGENCIA, A7.ANO, A7.MES FROM AFPAI07 A7 INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A6.PROVIMENTO = 7" & sql & "", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the MENHOR value of one employee for a period from AFPAI11. It returns Nothing when
    ''' no row exists.
    ''' </summary>
    Public Function verificaAFPAI11(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)
        'Busca dados pela variável banco//
        Try
            ' FirstOrDefault takes the first row if several match, and the query has no ORDER BY
            ' to decide which one that is.
            Dim query As String = banco.Query(Of String)("SELECT MENHOR FROM AFPAI11 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the firm-level MENHOR value for a period from AFPAI02. It returns Nothing when the
    ''' period has no row.
    ''' </summary>
    Public Function verificaAFPAI02(ByVal Ano As Integer, ByVal Mes As Integer)
        'Busca dados pela variável banco//
        Try
            Dim query As String = banco.Query(Of String)("SELECT MENHOR FROM AFPAI02 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns an employee's birth date from AFPAI09, typed as String rather than a date. The code
    ''' parameter is an Integer here, while most other lookups take it as a String.
    ''' </summary>
    Public Function verificaAFPAI09(ByVal codigo As Integer)
        'Busca dados pela variável banco//
        Try
            Dim query As String = banco.Query(Of String)("SELECT DTNASC FROM AFPAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists one employee's AFPAI12 items for a period with their table code (CodTabela) but
    ''' without incidence flags. The list is returned as Object.
    ''' </summary>
    Public Function VerificaItemCalculo(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            ' The INNER JOIN to AFPAI03 drops items that lack a same-period definition. This
            ' mensal query has no DISTINCT, unlike the _13 and _REC versions, so duplicate AFPAI12
            ' rows would appear twice here.
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A12.CHAPA AS CODIGO, A12.CODVENDES AS Item, A3.desres AS Descricao, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.CodTab AS CodTabela, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The item listing for AFPAI16. DISTINCT merges rows whose selected columns are all identical.
    ''' </summary>
    Public Function VerificaItemCalculo_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A16.CHAPA AS CODIGO, A16.CODVENDES AS Item, A3.desres AS Descricao, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.CodTab AS CodTabela, A16.ANO, A16.MES FROM AFPAI16 AS A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.movto = @Movimento AND A16.CHAPA = @Codigo ORDER BY A16.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The item listing for AFPAI20. It also uses DISTINCT, so two identical item rows collapse
    ''' into one entry.
    ''' </summary>
    Public Function VerificaItemCalculo_REC(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A20.CHAPA AS CODIGO, A20.CODVENDES AS Item, A3.desres AS Descricao, A20.HVENDES AS Horas, A20.VALVENDES AS Valor, A20.CodTab AS CodTabela, A20.ANO, A20.MES FROM AFPAI20 AS A20 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP AND A3.CODFIRMA = A20.CODFIRMA AND A3.ANO = A20.ANO AND A3.MES = A20.MES AND A3.CODVENDES = A20.CODVENDES WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.movto = @Movimento AND A20.CHAPA = @Codigo ORDER BY A20.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns, for the provision-7 records, one row per AFPAI12 item, combining the person,
    ''' section and item values in a single result. Ano and Mes come from outside the method.
    ''' </summary>
    Public Function VerificaCalculoEstagiarioMensal(ByVal sql As String) As List(Of ReciboPagamento)
        Try
            ' The fragment sits between the MOVTO test and ORDER BY, so it must be empty or a
            ' condition starting with AND. Ordering by CHAPA then item code keeps each person's
            ' items contiguous, which a caller can rely on when grouping rows per person. Every
            ' join is INNER, so a record without AFPAI12 items for the movement does not appear at
            ' all.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.CPF, A9.RG, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A7.SECAO, A35.DESCRICAO, A9.ENDERECO, A9.NUMERO, A9.CIDADE, A9.UF, A7.NROCONTA, A7.AGENCIA, A7.ANO, A7.MES, A12.CODVENDES AS Item, A3.desres AS DescricaoItem, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A3.CODTAB FROM AFPAI07 A7 INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO INNER JOIN AFPAI12 A12 ON A12.CODEMP = A7.CODEMP AND A12.CODFIRMA = A7.CODFIRMA AND A12.ANO = A7.ANO AND A12.MES = A7.MES AND A12.CHAPA = A7.CHAPA INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A6.PROVIMENTO = 7 AND A12.MOVTO = @Movimento " & sql & "  ORDER BY A9.CHAPA, A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The same combined person-and-item listing as VerificaCalculoEstagiarioMensal, with the items
    ''' taken from AFPAI16.
    ''' </summary>
    Public Function VerificaCalculoEstagiario13(ByVal sql As String) As List(Of ReciboPagamento)
        Try
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.CPF, A9.RG, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A7.SECAO, A35.DESCRICAO, A9.ENDERECO, A9.NUMERO, A9.CIDADE, A9.UF, A7.NROCONTA, A7.AGENCIA, A7.ANO, A7.MES, A16.CODVENDES AS Item, A3.desres AS DescricaoItem, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A3.CODTAB FROM AFPAI07 A7 INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO INNER JOIN AFPAI16 A16 ON A16.CODEMP = A7.CODEMP AND A16.CODFIRMA = A7.CODFIRMA AND A16.ANO = A7.ANO AND A16.MES = A7.MES AND A16.CHAPA = A7.CHAPA INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A6.PROVIMENTO = 7 AND A16.MOVTO = @Movimento " & sql & " ORDER BY A9.CHAPA, A16.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The same combined person-and-item listing, with the items taken from AFPAI20.
    ''' </summary>
    Public Function VerificaCalculoEstagiarioRescisao(ByVal sql As String) As List(Of ReciboPagamento)
        Try
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT A9.CHAPA AS Codigo, A9.NOME, A9.CPF, A9.RG, A9.DTNASC AS DataNascimento, A7.DTAADMISSAO AS DataAdmissao, A7.SECAO, A35.DESCRICAO, A9.ENDERECO, A9.NUMERO, A9.CIDADE, A9.UF, A7.NROCONTA, A7.AGENCIA, A7.ANO, A7.MES, A20.CODVENDES AS Item, A3.desres AS DescricaoItem, A20.HVENDES AS Horas, A20.VALVENDES AS Valor, A3.CODTAB FROM AFPAI07 A7 INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA INNER JOIN AFPAI35 A35 ON A35.CODEMP = A7.CODEMP AND A35.CODFIRMA = A7.CODFIRMA AND A35.ANO = A7.ANO AND A35.MES = A7.MES AND A35.SECAO = A7.SECAO INNER JOIN AFPAI20 A20 ON A20.CODEMP = A7.CODEMP AND A20.CODFIRMA = A7.CODFIRMA AND A20.ANO = A7.ANO AND A20.MES = A7.MES AND A20.CHAPA = A7.CHAPA INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP AND A3.CODFIRMA = A20.CODFIRMA AND A3.ANO = A20.ANO AND A3.MES = A20.MES AND A3.CODVENDES = A20.CODVENDES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A6.PROVIMENTO = 7 AND A20.MOVTO = @Movimento " & sql & " ORDER BY A9.CHAPA, A20.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#Region "VerificaFiltro"
    ''' <summary>
    ''' Returns the calculation types registered in Movimento for a period and the current movement,
    ''' each with its TipoCalculo description. The untyped query yields dynamic rows, so callers
    ''' read IdTipoCalculo, Descricao and Id by name.
    ''' </summary>
    Public Function VerificaTipoCalculo(ByVal Ano, ByVal Mes)
        Try
            ' Ano and Mes are untyped, so they reach Dapper as whatever runtime type the caller
            ' passed.
            Dim query As List(Of Object) = banco.Query("SELECT M.IdTipoCalculo, T.Descricao, M.Id FROM Movimento M INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo WHERE CodEmp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND M.Movto = @Movimento ORDER BY M.IdTipoCalculo", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The same lookup as VerificaTipoCalculo, narrowed to one IdTipoCalculo. An empty list means
    ''' that type has no Movimento row for the period.
    ''' </summary>
    Public Function VerificaTipoCalculoAlimentado(ByVal tipoCalculo, ByVal Ano, ByVal Mes)
        Try
            Dim query As List(Of Object) = banco.Query("SELECT M.IdTipoCalculo, T.Descricao, M.Id FROM Movimento M INNER JOIN TipoCalculo T ON T.id = M.idtipocalculo WHERE CodEmp = @Empresa AND codfirma = @Firma AND ano = @Ano AND mes = @Mes AND M.Movto = @Movimento AND M.IdTipoCalculo = @tipoCalculo ORDER BY M.IdTipoCalculo", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .tipoCalculo = tipoCalculo}).ToList
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns every ANO/MES pair in AFPAI01, ordered chronologically. There is no company filter
    ''' and no DISTINCT, so a period shared by several companies appears once per company.
    ''' </summary>
    Public Function VerificaPeriodo()
        Try
            Dim query As List(Of Object) = banco.Query("SELECT ANO, MES FROM AFPAI01 ORDER BY Ano, Mes").ToList
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the first AFPAI01 parameter row for the company and period as a dynamic object, or
    ''' Nothing when there is none. Firma is passed, but the SQL does not use it.
    ''' </summary>
    Public Function VerificaHolerith(ByVal Ano As Integer, ByVal Mes As Integer)
        'Busca dados pela variável banco//
        Try
            Dim query As Object = banco.Query("SELECT HOLERITH, Assinatura, DataAssinatura, FaixaSalarial, dt_nasc_carga_horaria_mensal, QtdQuinquenio FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns only DataAssinatura from the same AFPAI01 row, as a String. The value is Nothing if
    ''' the row is missing.
    ''' </summary>
    Public Function VerificaParametros(ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim query As String = banco.Query(Of String)("select DataAssinatura from afpai01 where codemp = @Empresa and ano = @Ano and mes = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the first MSG row from msgholerith with no filter at all. Without ORDER BY, the
    ''' database decides which row comes first when there are several.
    ''' </summary>
    Public Function VerificaMensagemAniversario()
        Try
            Dim query As String = banco.Query(Of String)("SELECT MSG FROM	msgholerith").FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the RECIBO setting of AFPAI01. The Ano and Mes parameters are not used; the query
    ''' binds [Shared].Ano and [Shared].Mes instead.
    ''' </summary>
    Public Function VerificaTipoRecibo(ByVal Ano As Integer, ByVal Mes As Integer)
        'Busca dados pela variável banco//
        Try

            ' SingleOrDefault throws if more than one row matches, and the Catch then returns
            ' Nothing. A duplicate AFPAI01 row for the company and period is therefore
            ' indistinguishable from a missing one.
            Dim query As String = banco.Query(Of String)("SELECT RECIBO FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts the AFPAI16 rows for one employee under the caller's sqlano condition, as a way to
    ''' test whether that employee has any. sqlano sits between two ANDs, so it must be a complete
    ''' condition. No MOVTO filter is applied.
    ''' </summary>
    Public Function FuncionarioCalculo13(ByVal codigo As Integer, ByVal sqlano As String)
        'Busca dados pela variável banco//
        Try
            ' COUNT(*) always returns exactly one row, so SingleOrDefault yields the count itself.
            ' A result of 0 means no rows, and Nothing means the query failed.
            Dim query As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM afpai16 WHERE CODEMP = @Empresa and CODFIRMA = @Firma AND " & sqlano & " AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts the AFPAI20 rows of one employee under sqlano. Like the _13 count, it ignores the
    ''' movement.
    ''' </summary>
    Public Function FuncionarioCalculoRescisao(ByVal codigo As Integer, ByVal sqlano As String)
        'Busca dados pela variável banco//
        Try
            Dim query As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM afpai20 WHERE CODEMP = @Empresa and CODFIRMA = @Firma AND " & sqlano & " AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts the AFPAI12 rows of one employee under sqlano. Unlike the _13 and rescisão counts,
    ''' this one is restricted to the current Movimento.
    ''' </summary>
    Public Function FuncionarioCalculoMensal(ByVal codigo As Integer, ByVal sqlano As String)
        'Busca dados pela variável banco//
        Try
            Dim query As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM afpai12 WHERE CODEMP = @Empresa and CODFIRMA = @Firma AND " & sqlano & " AND MOVTO = @Movimento AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Codigo = codigo}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts all AFPAI12 rows of the firm for a period, with no employee or movement filter. Any
    ''' result above 0 means that period has this kind of calculation.
    ''' </summary>
    Public Function VerificaTipoCalculoMensal(ByVal Ano As Integer, ByVal Mes As Integer)
        'Busca dados pela variável banco//
        Try
            Dim query As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM afpai12 WHERE CODEMP = @Empresa and CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts all AFPAI16 rows of the firm for the period, across every employee and movement.
    ''' </summary>
    Public Function VerificaTipoCalculo13(ByVal Ano As Integer, ByVal Mes As Integer)
        'Busca dados pela variável banco//
        Try
            Dim query As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI16 WHERE CODEMP = @Empresa and CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts all AFPAI20 rows of the firm for the period, across every employee and movement.
    ''' </summary>
    Public Function VerificaTipoCalculoRescisao(ByVal Ano As Integer, ByVal Mes As Integer)
        'Busca dados pela variável banco//
        Try
            Dim query As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI20 WHERE CODEMP = @Empresa and CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).SingleOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Tells whether any selection rows exist for a form in the given firm and period, across ten
    ''' tbselecao tables. The Firma parameter hides the outer Firma inside this method.
    ''' </summary>
    Public Function VerificaFiltro(ByVal formulario As String, ByVal Firma As Long, ByVal Ano As Integer, ByVal Mes As Integer) As Boolean
        Try
            Dim retorno As Boolean = False

            ' Company, firm, period and movement are concatenated into the SQL text; only
            ' formulario is a bound parameter. The values are therefore written into the statement
            ' as their string forms.
            Dim Funcionario As Integer = banco.Query(Of Integer)("select count(*) from tbselecaofuncionario where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and formulario = @formulario  and movto = " & Movimento & "", New With {.formulario = formulario}).SingleOrDefault
            ' The firm selection count filters only by company, period and form. It has no
            ' codfirma or movto condition, so a firm selection row for any firm of the company
            ' counts.
            Dim Firmaas As Integer = banco.Query(Of Integer)("select count(*) from tbselecaofirma where codemp = " & Empresa & " and ano = " & Ano & " and mes = " & Mes & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            Dim Item As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoitem where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            Dim Secaoo As Integer = banco.Query(Of Integer)("select count(*) from tbselecaosecao where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            Dim Funcaao As Integer = banco.Query(Of Integer)("select count(*) from tbselecaofuncao where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            ' These four counts use [Shared].Firma rather than the Firma parameter. With a
            ' different firm passed in, they still look at the shared firm's selections.
            Dim LocalTrabalho As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoLocalTrabalho where codemp = " & Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            Dim RHControle As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoRHControle where codemp = " & Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            Dim RHResponsavel As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoRHResponsavel where codemp = " & Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            Dim Especialidade As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoEspecialidade where codemp = " & Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault
            Dim Vinculo As Integer = banco.Query(Of Integer)("select count(*) from tbselecaovinculo where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario ", New With {.formulario = formulario}).SingleOrDefault


            ' Or evaluates all ten comparisons. One table with at least one row is enough to
            ' report that a filter is active.
            If Funcionario > 0 Or Firmaas > 0 Or Item > 0 Or Secaoo > 0 Or Funcaao > 0 Or LocalTrabalho > 0 Or RHControle > 0 Or RHResponsavel > 0 Or Especialidade > 0 Or Vinculo > 0 Then
                retorno = True
            End If
            Return retorno
        Catch
            ' Any failing query makes the whole check report no filter. Callers cannot tell an
            ' error from the absence of selections.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Decides whether the code Cod is selected in the table chosen by Tipo for this form, firm and
    ''' period. It runs the same ten counts as VerificaFiltro before looking up Cod.
    ''' </summary>
    Public Function Filtro(ByVal Cod As Long, ByVal formulario As String, ByVal Tipo As String, ByVal Firma As Long, ByVal Ano As Integer, ByVal Mes As Integer) As Boolean
        Try
            ' Only this employee count includes codigo = Cod. The other nine counts measure
            ' whether their table has any row for the form at all.
            Dim Funcionario As Integer = banco.Query(Of Integer)("select count(*) from tbselecaofuncionario where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and codigo = " & Cod & " and formulario = @formulario and movto = " & Movimento & "", New With {.formulario = formulario}).SingleOrDefault
            ' Unlike VerificaFiltro, this firm count does filter by codfirma, but it still ignores
            ' the movement.
            Dim Firmaas As Integer = banco.Query(Of Integer)("select count(*) from tbselecaofirma where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and formulario =@formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim Item As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoitem where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim Secaoo As Integer = banco.Query(Of Integer)("select count(*) from tbselecaosecao where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim Funcaao As Integer = banco.Query(Of Integer)("select count(*) from tbselecaofuncao where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim LocalTrabalho As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoLocalTrabalho where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim RHControle As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoRHControle where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim RHResponsavel As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoRHResponsavel where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim Especialidade As Integer = banco.Query(Of Integer)("select count(*) from tbselecaoEspecialidade where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
            Dim Vinculo As Integer = banco.Query(Of Integer)("select count(*) from tbselecaovinculo where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault

            ' Filtering is applied only when at least one selection exists. Example: Tipo "secao"
            ' with Cod 12 returns True when tbselecaosecao has a row for section 12. If only
            ' tbselecaoitem has rows, the secao lookup finds nothing, SingleOrDefault yields 0,
            ' and the result is False.
            If Funcionario > 0 Or Firmaas > 0 Or Item > 0 Or Secaoo > 0 Or Funcaao > 0 Or LocalTrabalho > 0 Or RHControle > 0 Or RHResponsavel > 0 Or Especialidade > 0 Or Vinculo > 0 Then
                Dim achoufuncionario As Boolean = True
                ' existeLinha has no declared type, so it holds the Integer boxed as Object, and
                ' the "> 0" tests are resolved at run time.
                Dim existeLinha
                If Tipo = "funcionario" Then
                    ' "select *" read through Query(Of Integer) maps the first column of the
                    ' matching row. The test therefore treats a non-zero first column as presence.
                    ' More than one matching row makes SingleOrDefault throw, which the Catch
                    ' turns into False.
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaofuncionario where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and codigo = " & Cod & " and formulario = @formulario  and movto = " & Movimento & "", New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "firma" Then

                    ' The firm branch does not use Cod. Any selection row for this firm and form
                    ' makes it return True.
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaofirma where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and formulario = @formulario", New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "item" Then
                    ' Cod is compared with the item column here, so for Tipo "item" it must be an
                    ' item code, not an employee code.
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaoitem where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and item = " & Cod, New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "secao" Then
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaosecao where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and secao = " & Cod, New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "funcao" Then
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaofuncao where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and funcao = " & Cod, New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "LocalTrabalho" Then
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaoLocalTrabalho where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and LocalTrabalho = " & Cod, New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "RHControle" Then
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaoRHControle where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and RHControle = " & Cod, New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "RHResp" Then
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaoRHResponsavel where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and RHResponsavel = " & Cod, New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "especialidade" Then
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaoEspecialidade where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and Especialidade = " & Cod & " and funcao=", New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                ElseIf Tipo = "vinculo" Then
                    existeLinha = banco.Query(Of Integer)("select * from tbselecaovinculo where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and movto = " & Movimento & " and formulario = @formulario and vinculo = " & Cod, New With {.formulario = formulario}).SingleOrDefault
                    If existeLinha > 0 Then
                        Return True
                    Else Return False
                    End If
                Else
                    ' A Tipo string that matches none of the branches returns False, even though
                    ' selections exist.
                    Return False
                End If
            End If
            ' Reached only when all ten counts are zero. Nothing converted to this Boolean return
            ' type is False.
            Return Nothing
        Catch ex As Exception
            ' Any database error, including a malformed statement in one of the Tipo branches,
            ' ends up as False.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists the employees with AFPAI12 rows for the period and current movement, with commission,
    ''' salary band, department and VINCRAIS columns, but no bank-name lookup. Ano and Mes are bound
    ''' and sql1 is spliced.
    ''' </summary>
    Public Function VerificaOrdemSelecionada(ByVal sql1 As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        Try
            ' sql1 follows "@Movimento" with no space, so a non-empty fragment must start with a
            ' space, for example " AND ..." or " ORDER BY ...". DISTINCT again reduces per-item
            ' rows to one row per employee.
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsalfuncaocomissao, A7.SalarioFComissao, A7.FxSal AS FaixaSalarial, A7.Departamento, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A7.VINCRAIS, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento" & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The same listing for AFPAI20. Its SELECT leaves out VINCRAIS, which the AFPAI12 version
    ''' returns. Here sql1 follows a space, so the leading space is optional.
    ''' </summary>
    Public Function VerificaOrdemSelecionada_REC(ByVal sql1 As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        Try
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A20.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsalfuncaocomissao, A7.SalarioFComissao, A7.FxSal AS FaixaSalarial, A7.Departamento, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A20.ANO, A20.MES FROM AFPAI20 A20 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A20.CODEMP AND A7.CODFIRMA = A20.CODFIRMA AND A7.ANO = A20.ANO AND A7.MES = A20.MES AND A7.CHAPA = A20.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.MOVTO = @Movimento " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The same listing for AFPAI16. Like the _REC variant, it has no VINCRAIS column.
    ''' </summary>
    Public Function VerificaOrdemSelecionada_13(ByVal sql1 As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        Try
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A16.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsalfuncaocomissao, A7.SalarioFComissao, A7.FxSal AS FaixaSalarial, A7.Departamento, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento " & sql1 & "", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region
#Region "Funções Matriciais"
    ''' <summary>
    ''' Returns the HolerithWeb column of one employee from Afpai09 as a String, or Nothing when the
    ''' employee is not found.
    ''' </summary>
    Public Function VerificaHolerithWeb(ByVal codigo As Integer)
        Try
            Dim query As String = banco.Query(Of String)("SELECT HolerithWeb FROM Afpai09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Finds the monthly hour load through three sources tried in order. First the employee's
    ''' JORESP in AFPAI07, then HORAS_MEN of function CODFUN in AFPAI06, then the company's HMES in
    ''' AFPAI01. It returns the sequence of Decimal values, not a single number, so callers take the
    ''' value they need from it.
    ''' </summary>
    Public Function busca_horas_mensais(ByVal codigo As Integer, ByVal CODFUN As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            ' Only values above zero are selected, so a zero or negative JORESP is treated the
            ' same as no row for this employee.
            Dim query As IEnumerable(Of Decimal) = banco.Query(Of Decimal)("SELECT JORESP FROM AFPAI07 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes and chapa = @Codigo and joresp > 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo})
            ' The second query runs only when this first result is Nothing. CODFUN is used in that
            ' second query alone.
            If query IsNot Nothing Then
                Return query
            Else
                ' HORAS_MEN is looked up by the function code passed in, not by the employee. Two
                ' employees with the same function therefore share this fallback value.
                query = banco.Query(Of Decimal)("SELECT HORAS_MEN FROM AFPAI06 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes and CODFUN = @CODFUN and HORAS_MEN > 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .CODFUN = CODFUN})
                If query IsNot Nothing Then
                    Return query
                Else
                    ' The last fallback is filtered by company and period only, so it is the same
                    ' for every firm and employee in that period.
                    query = banco.Query(Of Decimal)("SELECT HMES FROM AFPAI01 WHERE CODEMP = @Empresa AND ANO = @Ano AND MES = @Mes and HMES > 0", New With {.Empresa = Empresa, .Ano = Ano, .Mes = Mes})
                    If query IsNot Nothing Then
                        Return query
                    End If
                End If
            End If
            ' Reached only when the third query also gave Nothing, so the value returned here is
            ' that Nothing.
            Return query
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
#End Region
    ''' <summary>
    ''' Returns the header of one employee for a period from AFPAI12 without any bank-code or
    ''' bank-name join. The columns match VerificaOrdemSelecionada minus VINCRAIS.
    ''' </summary>
    Public Function VerificaFuncionarioMatricial_Verde(ByVal Codigo As String, ByVal Ano As Integer, ByVal Mes As Integer) As List(Of ReciboPagamento)
        Try
            Dim query As List(Of ReciboPagamento) = banco.Query(Of ReciboPagamento)("SELECT DISTINCT A12.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.BCOPAGTO, A7.AGENCIA, A7.NROCONTA, A7.FuncaoComissao, A7.DescricaoFComissao, A7.fxsalfuncaocomissao, A7.SalarioFComissao, A7.FxSal AS FaixaSalarial, A7.Departamento, A7.FxSal_fc_Calc, A7.MostrarSegunda, A7.DTAADMISSAO AS DataAdmissao, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Movimento = Movimento, .Codigo = Codigo, .Ano = Ano, .Mes = Mes}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists one employee's AFPAI12 items for a period, including CODTAB and the ocultohollerith
    ''' flag from AFPAI03. Callers can decide per item whether it is hidden, by reading that flag.
    ''' </summary>
    Public Function VerificaItemCalculoMatricial_Verde(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A12.CHAPA AS CODIGO ,A12.CODVENDES AS Item, A3.desres AS Descricao, A3.CODTAB, A3.ocultohollerith, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same items as VerificaItemCalculoMatricial_Verde, plus the INSS, FGTS and IRRF incidence
    ''' flags. ANO and MES are not selected, so those properties stay at their defaults in each
    ''' ConsultaCalculo.
    ''' </summary>
    Public Function VerificaItemCalculoMatricial_Matricial_BW(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A12.CHAPA AS CODIGO, A12.CODVENDES AS Item, A3.desres AS Descricao, A3.CODTAB, A3.ocultohollerith, A3.INCINSS, A3.INCFGTS, A3.INCIRRF, A12.HVENDES AS Horas, A12.VALVENDES AS Valor FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The AFPAI20 version of the items query with the ocultohollerith flag.
    ''' </summary>
    Public Function VerificaItemCalculoMatricial_Verde_REC(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A20.CHAPA AS CODIGO, A20.CODVENDES AS Item, A3.desres AS Descricao, A3.CODTAB, A3.ocultohollerith, A20.HVENDES AS Horas, A20.VALVENDES AS Valor, A20.ANO, A20.MES FROM AFPAI20 A20 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A20.CODEMP AND A3.CODFIRMA = A20.CODFIRMA AND A3.ANO = A20.ANO AND A3.MES = A20.MES AND A3.CODVENDES = A20.CODVENDES WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.CHAPA = @Codigo AND A20.MOVTO = @Movimento ORDER BY A20.CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The AFPAI16 version of the items query with the ocultohollerith flag.
    ''' </summary>
    Public Function VerificaItemCalculoMatricial_Verde_13(ByVal codigo As String, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A16.CHAPA AS CODIGO, A16.CODVENDES AS Item, A3.desres AS Descricao, A3.CODTAB, A3.ocultohollerith, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento ORDER BY A16.CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Movimento = Movimento, .Codigo = codigo}).ToList()

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#Region "Verifica INSS"

    ''' <summary>
    ''' Returns one item code whose AFPAI03 table code is '01' for the firm and period. Nothing
    ''' means none is defined.
    ''' </summary>
    Public Function VerificaBASE(ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            ' CODTAB is compared with the text '01', so a stored value of '1' would not match.
            ' With several '01' items, FirstOrDefault takes whichever comes first, because there
            ' is no ORDER BY.
            Dim query As String = banco.Query(Of String)("SELECT CODVENDES FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes  AND CODTAB = '01'", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first VALORES row for one employee, period and movement, as a dynamic object. It
    ''' carries the FGTS and social-security bases and values, plus the FGTS date from AFPAI07.
    ''' </summary>
    Public Function BUSCA_PREV(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            ' The INNER JOIN to AFPAI07 means an employee without a matching AFPAI07 row for that
            ' period gives Nothing, even if VALORES has data.
            Dim query As Object = banco.Query("SELECT V.BASEFGTS, V.FGTS, V.BASEPREV, V.VALOR_FUNC, A7.DTFGTS FROM VALORES V INNER JOIN AFPAI07 A7 ON A7.CODEMP = V.CODEMP AND A7.CODFIRMA = V.CODFIRMA AND A7.ANO = V.ANO AND A7.MES = V.MES AND A7.CHAPA = V.CHAPA WHERE V.CODEMP = @Empresa AND V.CODFIRMA = @Firma AND V.ANO = @Ano AND V.MES = @Mes AND V.CHAPA = @Codigo AND V.MOVTO = @Movimento", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = Movimento}).FirstOrDefault

            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Returns only item code and value for one employee's AFPAI12 rows, ordered by code, without
    ''' joining AFPAI03. Items lacking a definition row are therefore included here, unlike in
    ''' VerificaItemCalculo.
    ''' </summary>
    Public Function VerificaItem(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A12.CODVENDES AS Item, A12.VALVENDES AS Valor FROM AFPAI12 A12 WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = Movimento}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns item code and value from AFPAI20 for one employee, with no AFPAI03 join.
    ''' </summary>
    Public Function VerificaItem_REC(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A20.CODVENDES AS Item, A20.VALVENDES AS Valor FROM AFPAI20 A20 WHERE A20.CODEMP = @Empresa AND A20.CODFIRMA = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND A20.CHAPA = @Codigo AND A20.MOVTO = @Movimento ORDER BY A20.CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = Movimento}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns item code and value from AFPAI16 for one employee, with no AFPAI03 join.
    ''' </summary>
    Public Function VerificaItem_13(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)

        'Busca dados pela variável banco//
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A16.CODVENDES AS Item, A16.VALVENDES AS Valor FROM AFPAI16 A16 WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento ORDER BY A16.CODVENDES ", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = Movimento}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#Region "Verifica Irrf"
    ''' <summary>
    ''' Counts the AFPAI03 items with table code '21' for the firm and period. It declares Integer
    ''' and returns 0 on error, so a failure looks the same as having no such item.
    ''' </summary>
    Public Function VerificaCodTabela21(ByVal Ano As Integer, ByVal Mes As Integer) As Integer
        Try
            Dim query As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = '21'", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).SingleOrDefault
            Return query
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Runs the same AFPAI12 item-and-value query as VerificaItem and returns the same list for the
    ''' same arguments.
    ''' </summary>
    Public Function VerificaIRRFSOB13ºSEPARADO(ByVal codigo As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim query As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A12.CODVENDES AS Item, A12.VALVENDES AS Valor FROM AFPAI12 A12 WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Movimento = Movimento}).ToList()
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the CODTAB and INCIRRF of one item code for the period as a dynamic row. It returns
    ''' Nothing when the item is not defined in AFPAI03.
    ''' </summary>
    Public Function VerificaCODTAB(ByVal item As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim query As Object = banco.Query("SELECT A3.CODTAB, A3.INCIRRF FROM AFPAI03 A3 WHERE A3.CODEMP = @Empresa AND A3.CODFIRMA = @Firma AND A3.ANO = @Ano AND A3.MES = @Mes AND A3.CODVENDES = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Item = item}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists every item code with table code '13' for the firm and period as strings. The list is
    ''' empty when there are none and Nothing on error.
    ''' </summary>
    Public Function VerificaCodTabela13(ByVal Ano As Integer, ByVal Mes As Integer) As List(Of String)
        Try
            Dim query As List(Of String) = banco.Query(Of String)("SELECT CODVENDES AS Item FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODTAB = '13'", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).ToList
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the HVENDES of one item of one employee from AFPAI12 as a dynamic row with a Horas
    ''' member. Callers must read .Horas rather than treat the result as a number.
    ''' </summary>
    Public Function VerificaFXIRRF(ByVal codigo As Integer, ByVal item As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim query As Object = banco.Query("SELECT HVENDES AS Horas FROM AFPAI12 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Item = item}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The AFPAI16 form of the single-item hours lookup. It returns the same Horas-shaped row, or
    ''' Nothing.
    ''' </summary>
    Public Function VerificaFXIRRF_13(ByVal codigo As Integer, ByVal item As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim query As Object = banco.Query("SELECT HVENDES AS Horas FROM AFPAI16 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Item = item}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The AFPAI20 form of the single-item hours lookup. It returns the same Horas-shaped row, or
    ''' Nothing.
    ''' </summary>
    Public Function VerificaFXIRRF_REC(ByVal codigo As Integer, ByVal item As Integer, ByVal Ano As Integer, ByVal Mes As Integer)
        Try
            Dim query As Object = banco.Query("SELECT HVENDES AS Horas FROM AFPAI20 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes, .Codigo = codigo, .Item = item}).FirstOrDefault
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region
End Class

' Reads and writes rows of the CadCargo table through Dapper on the inherited banco connection.
' Most queries are limited to the company and firm held in Business.Shared.Empresa and
' Business.Shared.Firma. GetFirst, GetLast, GetNext and GetPrevious step through records by ID,
' while Insert, Update, Delete, VerificaRegistro and GetSingle identify a row by its date and
' funcao instead. VerificaTabela and AlteraTabelaCadCargo check for and add the ID column that ID
' ordering relies on. Errors never reach the caller: they become Nothing, False or 0, and only the
' four navigation methods show a message box.
Imports System.Data.SqlClient
Imports Dapper
Public Class CadastroCargoBusiness
    Inherits Connection
    ''' <summary>
    ''' On error this shows a message and returns Nothing.
    ''' </summary>
    Public Function GetLast() As CadastroCargo
        Try
            ' Ordering by ID descending and taking the first row gives the highest ID for the
            ' current company and firm, or Nothing when there are no rows.
            Dim sql = "select ID, codemp, codfirma, [data], funcao, situacao, atribuicoes from CadCargo where codemp = @Codemp and codFirma = @codFirma order by ID desc"
            Dim cadastroCargo = banco.Query(Of CadastroCargo)(sql, New With {
                .codemp = Business.Shared.Empresa,
                .codFirma = Business.Shared.Firma}).FirstOrDefault
            Return cadastroCargo
        Catch ex As Exception
            MsgBox("Erro ao carregar o ultimo registro!", vbCritical)
            Return Nothing
        Finally

        End Try
    End Function
    Public Function GetFirst() As CadastroCargo
        Try
            ' Same query as GetLast but in ascending order, so the lowest ID comes first.
            Dim sql = "select ID, codemp, codfirma, [data], funcao, situacao, atribuicoes from CadCargo where codemp = @Codemp and codFirma = @codFirma order by ID asc"
            Dim cadastroCargo = banco.Query(Of CadastroCargo)(sql, New With {
                .codemp = Business.Shared.Empresa,
                .codFirma = Business.Shared.Firma}).FirstOrDefault
            Return cadastroCargo
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", vbCritical)
            Return Nothing
        Finally

        End Try
    End Function
    Public Function GetNext(ByVal ID As Integer) As CadastroCargo
        Try
            ' Strictly greater than, with ascending order, picks the immediate successor. With IDs
            ' 3, 7 and 9, passing 7 returns 9, and passing 9 returns Nothing because no row
            ' qualifies.
            Dim sql = "SELECT ID, codemp, codfirma, [DATA], funcao, situacao, atribuicoes FROM CadCargo WHERE codemp = @Codemp AND codFirma = @codFirma and ID > @ID ORDER BY ID asc"
            Dim cadastroCargo = banco.Query(Of CadastroCargo)(sql, New With {
                .Codemp = Business.Shared.Empresa,
                .codFirma = Business.Shared.Firma, .ID = ID}).FirstOrDefault
            Return cadastroCargo
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", vbCritical)
            Return Nothing
        End Try
    End Function
    Public Function GetPrevious(ByVal ID As Integer) As CadastroCargo
        Try
            ' Mirrors GetNext: strictly less than, with descending order, gives the immediate
            ' predecessor. With IDs 3, 7 and 9, passing 7 returns 3, and passing 3 returns
            ' Nothing.
            Dim sql = "SELECT ID, codemp, codfirma, [DATA], funcao, situacao, atribuicoes FROM CadCargo WHERE codemp = @Codemp AND codFirma = @codFirma and ID < @ID ORDER BY ID desc"
            Dim cadastroCargo = banco.Query(Of CadastroCargo)(sql, New With {
                .Codemp = Business.Shared.Empresa,
                .codFirma = Business.Shared.Firma, .ID = ID}).FirstOrDefault
            Return cadastroCargo
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", vbCritical)
            Return Nothing
        End Try
    End Function
    Public Function Delete(ByVal cadastroCargo As CadastroCargo) As Boolean
        Try
            ' The row is matched by company, firm, date and function, not by ID. Every row sharing
            ' that date and function in the current company and firm is removed, and the ID on the
            ' argument plays no part.
            banco.Execute("DELETE FROM CADCARGO WHERE CADCARGO.CODEMP = @CODEMP AND CADCARGO.CODFIRMA = @CODFIRMA AND [DATA] = @DATA AND FUNCAO = @FUNCAO",
            New With {
                .CodEmp = Business.Shared.Empresa,
                .codfirma = Business.Shared.Firma,
                .data = cadastroCargo.Data,
                .funcao = cadastroCargo.Funcao})
            Return True
        Catch ex As Exception
            ' Any database error is reported only as False, and the exception itself is discarded.
            Return False
        End Try
    End Function
    Public Function List() As List(Of CadastroCargo)
        Try
            ' No company or firm filter is applied here, so rows of every company and firm are
            ' returned. On failure the caller gets Nothing rather than an empty list.
            Dim cargo = banco.Query(Of CadastroCargo)("select ID, codemp, codfirma, [data], funcao, situacao, atribuicoes from CadCargo order by ID asc").ToList
            Return cargo
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function Insert(ByVal cadastroCargo As CadastroCargo) As Boolean
        Try
            ' Company and firm come from Business.Shared, not from the argument, so any company or
            ' firm values on the object are not used. ID is not supplied, matching the identity
            ' column that AlteraTabelaCadCargo adds.
            Dim sql = "INSERT INTO CADCARGO([CODEMP] ,[CODFIRMA] ,[DATA] ,[FUNCAO] ,[SITUACAO] ,[ATRIBUICOES]) VALUES (@CODEMP ,@CODFIRMA ,@DATA ,@FUNCAO ,@SITUACAO ,@ATRIBUICOES)"
            banco.Execute(sql, New With {
                        .CodEmp = Business.Shared.Empresa,
                        .codFirma = Business.Shared.Firma,
                        .data = cadastroCargo.Data,
                        .funcao = cadastroCargo.Funcao,
                        .situacao = cadastroCargo.Situacao,
                        .ATRIBUICOES = cadastroCargo.Atribuicoes})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(ByVal cadastroCargo As CadastroCargo) As Boolean
        Try
            ' Only situacao and atribuicoes change, because date and function act as the key.
            ' Changing those on the argument targets a different row, or none. Zero matched rows
            ' still returns True, since the affected count from Execute is not read.
            Dim sql = "UPDATE CADCARGO SET SITUACAO = @SITUACAO, ATRIBUICOES = @ATRIBUICOES WHERE CODEMP = @CODEMP AND CODFIRMA = @CODFIRMA AND [DATA] = @DATA AND FUNCAO = @FUNCAO"
            banco.Execute(sql, New With {
                                        .CodEmp = Business.Shared.Empresa,
                                        .codFirma = Business.Shared.Firma,
                                        .data = cadastroCargo.Data,
                                        .funcao = cadastroCargo.Funcao,
                                        .situacao = cadastroCargo.Situacao,
                                        .ATRIBUICOES = cadastroCargo.Atribuicoes})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function VerificaRegistro(ByVal cadastroCargo As CadastroCargo) As Integer
        Try
            ' Counts rows by the same key that Update and Delete use. A result of 0 means no
            ' match, and more than 1 means duplicates that those methods would all touch. COUNT
            ' always yields exactly one row, which suits SingleOrDefault.
            Dim sql = "SELECT Count(*) FROM CADCARGO where CODEMP = @CODEMP and CODFIRMA = @CODFIRMA and [data] = @data and FUNCAO = @FUNCAO"
            Dim qtdRegistro = banco.Query(Of Integer)(sql, New With {
                                        .CodEmp = Business.Shared.Empresa,
                                        .codfirma = Business.Shared.Firma,
                                        .data = cadastroCargo.Data,
                                        .funcao = cadastroCargo.Funcao}).SingleOrDefault
            Return qtdRegistro
        Catch ex As Exception
            ' Nothing converted to Integer is 0, so a failed query looks the same as finding no
            ' rows.
            Return Nothing
        End Try
    End Function
    Public Function ListarPesquisa()
        Try
            ' The inner join keeps only cargos whose function has an AFPAI06 entry for the current
            ' Ano and Mes, and rows without one are dropped. The DescricaoFuncao alias lets Dapper
            ' fill the property of that name.
            Dim sql = "SELECT CADCARGO.*, AFPAI06.DESCRICAO as DescricaoFuncao FROM CADCARGO INNER JOIN AFPAI06 ON CADCARGO.CODEMP = AFPAI06.CODEMP AND CADCARGO.CODFIRMA = AFPAI06.CODFIRMA AND CADCARGO.FUNCAO = AFPAI06.CODFUN AND AFPAI06.ANO = @ANO AND AFPAI06.MES = @MES WHERE CADCARGO.CODEMP = @CODEMP AND CADCARGO.CODFIRMA = @CODFIRMA order by ID asc"
            Dim pesquisa = banco.Query(Of CadastroCargo)(sql, New With {
                                .CODEMP = Business.Shared.Empresa,
                                .CodFirma = Business.Shared.Firma,
                                .ano = Business.Shared.Ano,
                                .mes = Business.Shared.Mes}).ToList
            Return pesquisa
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetSingle(ByVal cadastroCargo As CadastroCargo) As CadastroCargo
        Try
            ' Codemp and codfirma are not selected, so those properties stay at their defaults on
            ' the returned object. If the key matches several rows, the lowest ID is returned.
            Dim sql = "SELECT ID, [data], funcao, situacao, ATRIBUICOES FROM CADCARGO where Codemp = @Codemp and codFirma = @CodFirma and [data] = @data and funcao = @funcao order by ID asc"
            Dim Cadastro = banco.Query(Of CadastroCargo)(sql, New With {
                                .CodEmp = Business.Shared.Empresa,
                                .codfirma = Business.Shared.Firma,
                                .data = cadastroCargo.Data,
                                .funcao = cadastroCargo.Funcao}).FirstOrDefault
            Return Cadastro
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function GetCadastroCargo(ByVal ID As Integer) As CadastroCargo
        Try
            ' Looks up by ID but still only within the current company and firm, so an ID
            ' belonging to another company or firm returns Nothing. Codemp and codfirma are again
            ' left unselected.
            Dim sql = "SELECT ID, [data], funcao, situacao, ATRIBUICOES FROM CADCARGO where Codemp = @Codemp and codFirma = @CodFirma and ID = @ID order by ID asc"
            Dim Cadastro = banco.Query(Of CadastroCargo)(sql, New With {
                                .Codemp = Business.Shared.Empresa,
                                .codFirma = Business.Shared.Firma,
                                .ID = ID}).FirstOrDefault
            Return Cadastro
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function VerificaTabela() As Integer
        Try
            ' Returns 1 when CADCARGO already has an ID column and 0 when it does not. The
            ' navigation methods, List, ListarPesquisa and GetCadastroCargo all order or filter by
            ' that column.
            Dim sql = "SELECT count(*) FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = N'CADCARGO' AND COLUMN_NAME = 'ID'"
            Dim qtdTabela = banco.Query(Of Integer)(sql).SingleOrDefault
            Return qtdTabela
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function AlteraTabelaCadCargo()
        Try
            ' Adds ID as an identity column, which gives existing rows numbers as well. Running it
            ' when the column already exists fails, and the failure is swallowed. Both paths
            ' return Nothing, so the caller cannot tell success from failure; checking
            ' VerificaTabela first avoids the failing case.
            Dim sql = "ALTER TABLE CADCARGO ADD ID int IDENTITY"
            banco.Execute(sql)
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class

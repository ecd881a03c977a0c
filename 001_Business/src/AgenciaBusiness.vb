' Reads and writes bank branch records in table AFPAI04 for the company held in [Shared].Empresa,
' running Dapper queries over the banco connection inherited from Connection. Reads turn columns
' into Agencia properties through SQL aliases, and most of them only see rows whose deletado is
' null or 0. Delete never removes a row; it sets that flag. GetFirst, GetLast, GetNext and
' GetPrevious move through records by code order. Errors never propagate: most reads show a
' message box and return Nothing, writes return False, and the count methods return 1.
Imports Dapper
Imports Persistence
Public Class AgenciaBusiness
    Inherits Connection
    ''' <summary>
    ''' Looks up one live branch by code for the current company, or returns Nothing when no row
    ''' matches. If several rows share the code, the ORDER BY decides which one FirstOrDefault
    ''' keeps. The CASE turns PAGTO_CONTA into display text: 'S' gives 'Sim', 'N' gives 'Não', and
    ''' anything else, NULL included, gives an empty string.
    ''' </summary>
    Public Function GetAgencia(codigo As Integer) As Agencia
        Try
            Dim agencia As Agencia = banco.Query(Of Agencia)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao," &
                                                             "FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ," &
                                                             "case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados " &
                                                             "FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO = @codigo and (deletado is null or deletado = 0) " &
                                                             "ORDER BY BANCO DESC  ", New With {Key .EMPRESA = [Shared].Empresa, Key .codigo = codigo}).FirstOrDefault
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", vbCritical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Runs the same lookup as GetAgencia but takes the code as a string and has no ORDER BY, so
    ''' among duplicate codes the row returned is not fixed. It also selects CODBANCO without an
    ''' alias, next to the aliased Codigo.
    ''' </summary>
    Public Function GetContasEntidade(codigo As String) As Agencia
        Try
            Dim agencia As Agencia = banco.Query(Of Agencia)("SELECT CODBANCO, cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao," &
                                                             "FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ," &
                                                             "case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados " &
                                                             "FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO = @codigo and (deletado is null or deletado = 0)",
                                                             New With {Key .EMPRESA = [Shared].Empresa, Key .codigo = codigo}).FirstOrDefault
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", vbCritical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' The inner join with the Bancos table in the FolhaAuxiliar database means a branch whose
    ''' COD_BANCO has no matching Bancos row returns Nothing. BancoDescricao then comes from
    ''' Bancos.Nome rather than from the Banco column stored on the branch. Only the code, bank and
    ''' branch number are filled.
    ''' </summary>
    Public Function GetBuscaCodigoAgencia(codigo As String) As Agencia

        Try
            Dim agencia As Agencia = banco.Query(Of Agencia)("SELECT CODBANCO AS Codigo, B.ID AS Banco, B.Nome AS BancoDescricao, COD_AGENCIA AS Agencia " &
                                                                 "FROM AFPAI04 A4 INNER JOIN [FolhaAuxiliar].[dbo].Bancos B " &
                                                                 "ON B.ID = A4.COD_BANCO " &
                                                                 "WHERE CODEMPRESA = @EMPRESA AND CODBANCO = @codigo AND (deletado IS NULL OR deletado = 0)",
                                                                 New With {Key .EMPRESA = [Shared].Empresa, Key .codigo = codigo}).FirstOrDefault
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", vbCritical)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Orders by the Codigo alias of CODBANCO, so this returns the live branch with the lowest
    ''' code. It returns Nothing without a message when the company has no live branches.
    ''' </summary>
    Public Function GetFirst() As Agencia
        Try
            Dim agencia = banco.Query(Of Agencia)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao," &
                                                  "FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ," &
                                                  "case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados " &
                                                  "FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA  and (deletado is null or deletado = 0) ORDER BY Codigo ASC",
                                                   New With {Key .EMPRESA = [Shared].Empresa}).FirstOrDefault()
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirrors GetFirst with a descending order and returns the highest live code.
    ''' </summary>
    Public Function GetLast() As Agencia
        Try
            Dim agencia = banco.Query(Of Agencia)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao," &
                                                  "FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ," &
                                                  "case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados " &
                                                  "FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA and (deletado is null or deletado = 0)  ORDER BY Codigo DESC  ",
                                                   New With {Key .EMPRESA = [Shared].Empresa}).FirstOrDefault()
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The string code is converted to an integer on the server, so text that is not numeric makes
    ''' the query fail, shows the message and returns Nothing. Example: with live codes 3, 7 and 12
    ''' and codigo "7", the rows above 7 in ascending order start at 12, so 12 is returned. From the
    ''' last record it returns Nothing with no message.
    ''' </summary>
    Public Function GetNext(codigo As String) As Agencia
        Try
            Dim agencia = banco.Query(Of Agencia)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao," &
                                                  "FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ," &
                                                  "case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados " &
                                                  "FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO > convert(integer, @codigo) and (deletado is null or deletado = 0) " &
                                                  "ORDER BY Codigo ASC",
                                                   New With {Key .EMPRESA = [Shared].Empresa, Key .CODIGO = codigo}).FirstOrDefault()
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same conversion as GetNext, but takes codes below the given one in descending
    ''' order. With codes 3, 7 and 12 and codigo "7" it returns 3, and from the first record it
    ''' returns Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As String) As Agencia
        Try
            Dim agencia = banco.Query(Of Agencia)("SELECT cod_banco AS Banco, Banco as BancoDescricao, CODBANCO as Codigo, NOMBCO as Descricao," &
                                                  "FANTASIA as NomeFantasia, AGENCIA as NomeAgencia, COD_AGENCIA as Agencia ,Conta ,ESTADO as UF ," &
                                                  "case PAGTO_CONTA when 'S' then 'Sim' when 'N' then 'Não' else '' end as TransmitirDados " &
                                                  "FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO < convert(integer, @codigo) and (deletado is null or deletado = 0) " &
                                                  "ORDER BY Codigo DESC",
                                                   New With {Key .EMPRESA = [Shared].Empresa, Key .CODIGO = codigo}).FirstOrDefault()
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists live branches ordered by code, with bank names taken from Bancos through an inner
    ''' join, so branches whose bank is missing there are left out. On failure it returns Nothing
    ''' without a message, and callers must check for that before iterating.
    ''' </summary>
    Public Function List() As List(Of Agencia)
        Try
            Dim agencias = banco.Query(Of Agencia)("SELECT B.ID AS Banco, B.Nome AS BancoDescricao, A4.CODBANCO AS Codigo, A4.AGENCIA AS NomeAgencia, " &
                                                   "A4.COD_AGENCIA AS Agencia, A4.ESTADO AS UF, " &
                                                   "CASE PAGTO_CONTA WHEN 'S' THEN 'Sim' WHEN 'N' THEN 'Não' ELSE '' END AS TransmitirDados " &
                                                   "FROM AFPAI04 A4 INNER JOIN [FolhaAuxiliar].[dbo].Bancos B " &
                                                   "ON B.ID = A4.COD_BANCO " &
                                                   "WHERE CODEMPRESA = @Empresa AND (deletado IS NULL OR deletado = 0) " &
                                                   "ORDER BY Codigo",
                                                   New With {Key .EMPRESA = [Shared].Empresa}).ToList()
            Return agencias
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The company code is written into the SQL text. Every other value is bound by Dapper from the
    ''' matching property of agencia. TransmitirDados goes to PAGTO_CONTA exactly as the object
    ''' holds it, with no mapping back from the display text. Nothing here checks for a duplicate
    ''' code; VerificaCodigo counts existing ones. Any exception is swallowed and reported as False.
    ''' </summary>
    Public Function Insert(agencia As Agencia) As Boolean
        Try
            banco.Execute("INSERT INTO AFPAI04 ( CODEMPRESA, COD_BANCO, Banco, CODBANCO, NOMBCO, " &
                          "FANTASIA, AGENCIA, COD_AGENCIA, CONTA, ESTADO, PAGTO_CONTA ) VALUES ( " & [Shared].Empresa &
                          ", @BANCO, @BancoDescricao, @CODIGO, @DESCRICAO, @NOMEFANTASIA, @NOMEAGENCIA, @AGENCIA, " &
                          "@CONTA, @UF, @TRANSMITIRDADOS)",
                          agencia)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(agencia As Agencia) As Boolean
        Try
            banco.Execute("UPDATE AFPAI04 SET COD_BANCO = @Banco,Banco = @BancoDescricao,CODBANCO = @CODIGO,NOMBCO = @DESCRICAO,FANTASIA = @NOMEFANTASIA," &
                          "AGENCIA = @NOMEAGENCIA,COD_AGENCIA = @AGENCIA,CONTA = @CONTA,ESTADO = @UF,PAGTO_CONTA = @TRANSMITIRDADOS " &
                          "WHERE CODEMPRESA = " & [Shared].Empresa & " AND CODBANCO = @Codigo",
                          agencia)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the branch number into the AFPAI07 rows of the current company, year and month whose
    ''' BCOPAGTO equals the branch code. Rows from other periods keep their old value.
    ''' </summary>
    Public Function UpdateAgencia(agencia As Agencia) As Boolean
        Try
            banco.Execute("UPDATE AFPAI07 SET AGENCIA = @AGENCIA " &
                          "WHERE CODEMP = " & [Shared].Empresa & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " " &
                          "AND BCOPAGTO = @codigo", agencia)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in AFPAI04 with deletado = 1. It is then hidden from most reads
    ''' but still counted by VerificaCodigo and still named by GetNome.
    ''' </summary>
    Public Function Delete(agencia As Agencia) As Boolean
        Try
            banco.Execute("UPDATE AFPAI04 SET deletado = 1 WHERE CODEMPRESA = " & [Shared].Empresa & " AND codbanco = @codigo", agencia)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts AFPAI07 rows for the current company and firm that use this code as paying bank, over
    ''' every period since there is no year or month filter. On error it returns 1, so a failed
    ''' query looks the same as a branch that is in use.
    ''' </summary>
    Public Function FuncionariosAgencia(codigoBanco As String) As Integer
        Try
            Dim existe As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI07 where CODEMP = @Empresa AND CODFIRMA = @Firma AND bcopagto = @codigoBanco",
                                                            New With {Key .Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .codigoBanco = codigoBanco}).SingleOrDefault()
            Return existe
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' The count includes soft-deleted rows, so a code that was deleted still counts as taken. An
    ''' error also returns 1, which reads as taken rather than free.
    ''' </summary>
    Public Function VerificaCodigo(codigoBanco As String) As Integer
        Try
            Dim existe As Integer = banco.Query(Of Integer)("select count(*) from afpai04 where codempresa = @empresa and codbanco = @codigoBanco",
                                                            New With {Key .Empresa = [Shared].Empresa, .codigoBanco = codigoBanco}).SingleOrDefault()
            Return existe
        Catch ex As Exception
            Return 1
        End Try
    End Function
    ''' <summary>
    ''' Returns the stored NOMBCO for the code, or Nothing when there is no row. Deleted rows are
    ''' not filtered, so a deleted branch still gives a name.
    ''' </summary>
    Public Function BuscaNomeBancoReciboPagamento(codigo As String) As String

        Try
            Dim Descricao As String = banco.Query(Of String)("SELECT NOMBCO FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO = @Codigo",
                                                                                New With {Key .Empresa = [Shared].Empresa, Key .Codigo = codigo}).FirstOrDefault
            Return Descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar Nome!", vbCritical)
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Runs the same query as BuscaNomeBancoReciboPagamento, with the same behaviour for missing
    ''' and deleted rows.
    ''' </summary>
    Public Function GetNome(codigo As String) As String
        Try
            Dim Descricao As String = banco.Query(Of String)("SELECT NOMBCO FROM AFPAI04 WHERE CODEMPRESA = @EMPRESA AND CODBANCO = @Codigo",
                                                                                New With {Key .Empresa = [Shared].Empresa, Key .Codigo = codigo}).FirstOrDefault
            Return Descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar Nome!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists the live branches of one bank (COD_BANCO) ordered by code, and returns Nothing on
    ''' error without a message. The join leaves the list empty if the bank is missing from Bancos.
    ''' Descricao here is the branch's own NOMBCO.
    ''' </summary>
    Public Function ListAgencia(codigoBanco As Integer) As List(Of Agencia)
        Try
            Dim agencia = banco.Query(Of Agencia)("SELECT A4.CODBANCO AS Codigo, A4.NOMBCO AS Descricao, A4.COD_AGENCIA AS Agencia, AGENCIA AS NomeAgencia " &
                                                  "FROM AFPAI04 A4 INNER JOIN [FolhaAuxiliar].[dbo].Bancos B " &
                                                  "ON B.ID = A4.COD_BANCO " &
                                                  "WHERE A4.CODEMPRESA = @Empresa AND ( A4.Deletado = 0 OR A4.Deletado IS NULL ) AND A4.COD_BANCO = @CodigoBanco " &
                                                  "ORDER BY A4.CODBANCO", New With {Key .Empresa = [Shared].Empresa, .CodigoBanco = codigoBanco}).ToList
            Return agencia
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Both the bank id and the branch code must match, so a branch code under a different bank
    ''' returns Nothing.
    ''' </summary>
    Public Function AlimentaAgencia(codigo As Integer, codigoBanco As Integer) As Agencia
        Try
            Dim agencia = banco.Query(Of Agencia)("SELECT A4.CODBANCO AS Codigo, A4.NOMBCO AS Descricao, A4.COD_AGENCIA AS Agencia, AGENCIA AS NomeAgencia " &
                                                  "FROM AFPAI04 A4 INNER JOIN [FolhaAuxiliar].[dbo].Bancos B " &
                                                  "ON B.ID = A4.COD_BANCO " &
                                                  "WHERE A4.CODEMPRESA = @Empresa AND ( A4.Deletado = 0 OR A4.Deletado IS NULL ) " &
                                                  "AND A4.COD_BANCO = @CodigoBanco AND A4.CODBANCO = @Codigo " &
                                                  "ORDER BY A4.CODBANCO", New With {Key .Empresa = [Shared].Empresa, .Codigo = codigo, .CodigoBanco = codigoBanco}).FirstOrDefault
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike ListAgencia, Descricao here holds the bank name from Bancos, not NOMBCO. COD_BANCO is
    ''' selected without an alias. There is no ORDER BY, so the order of the rows is not fixed.
    ''' </summary>
    Public Function AlimentaAgenciaList() As List(Of Agencia)
        Try
            Dim agencia = banco.Query(Of Agencia)("SELECT A4.COD_BANCO, B.Nome AS Descricao, A4.CODBANCO AS Codigo, A4.COD_AGENCIA AS Agencia, AGENCIA AS NomeAgencia " &
                                                  "FROM AFPAI04 A4 INNER JOIN [FolhaAuxiliar].[dbo].Bancos B " &
                                                  "ON B.ID = A4.COD_BANCO " &
                                                  "WHERE A4.CODEMPRESA = @Empresa AND ( A4.Deletado = 0 OR A4.Deletado IS NULL )",
                                                  New With {Key .Empresa = [Shared].Empresa}).ToList
            Return agencia
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", vbCritical)
            Return Nothing
        End Try
    End Function
End Class

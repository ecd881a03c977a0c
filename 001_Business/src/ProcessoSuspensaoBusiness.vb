' Stores and reads suspension records tied to a process, each row scoped to the current Empresa
' and Firma values. A setup pair checks for and creates the ProcessoSuspensao table, and the other
' methods list, fetch, count, insert, update and soft-delete rows through banco. Deletion sets
' DELETADO to 1 and never removes a row, and the list, lookup and count queries keep only rows
' with DELETADO IS NULL. Errors are caught and turned into return values (False, Nothing or -1),
' so callers must check each result.
Imports Dapper

Public Class ProcessoSuspensaoBusiness
    Inherits Connection

#Region "CRUD PROCESSO SUSPENSAO"

#Region "MÉTODOS TABELA PROCESSO SUSPENSAO"

    ''' <summary>
    ''' The result depends only on whether the COUNT query runs: a table with zero matching rows
    ''' still gives True, and False comes only from an exception, such as a missing table.
    ''' </summary>
    Public Function VerificaTabelaProcessoSuspensao() As Boolean
        Try
            Dim codigo As Integer = Dapper.SqlMapper.Query(Of Integer)(banco, "SELECT COUNT(*) FROM ProcessoSuspensao WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " ").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs two statements in order, so if CREATE succeeds and the ALTER fails the table exists
    ''' without its key and the method still returns False; the key spans CODEMP, CODFIRMA, the
    ''' identity ID and IDProcesso.
    ''' </summary>
    Public Function CreateTableProcessoSuspensao() As Boolean
        Try
            banco.Execute("CREATE TABLE ProcessoSuspensao ( CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, ID INT NOT NULL IDENTITY (1, 1), IDProcesso INT NOT NULL, CodigoSuspensao VARCHAR (14) NOT NULL, IndSuspensao VARCHAR (2) NOT NULL,IndSuspensaoDescricao VARCHAR (150) NOT NULL, DataDecisao datetime NOT NULL, IndDeposito VARCHAR (1) NOT NULL, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime )")
            banco.Execute("ALTER TABLE ProcessoSuspensao ADD PRIMARY KEY (CODEMP,CODFIRMA,ID,IDProcesso)")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "LISTAR PROCESSOSUSPENSAO"

    ''' <summary>
    ''' Returns all active suspensions of one process; DescricaoIndSuspensao joins code and text, so
    ''' IndSuspensao "01" with description "X" gives "01 -X". No match gives an empty list, but an
    ''' error gives Nothing.
    ''' </summary>
    Public Function List(id As Integer) As List(Of ProcessoSuspensao)
        Try
            Dim consulta As List(Of ProcessoSuspensao) = banco.Query(Of ProcessoSuspensao)("SELECT ID,IDProcesso, IndSuspensao,IndSuspensaoDescricao, CodigoSuspensao, IndSuspensao + ' -' + IndSuspensaoDescricao AS DescricaoIndSuspensao, DataDecisao, IndDeposito FROM ProcessoSuspensao where CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND IDProcesso = @ID AND DELETADO IS NULL ",
            New With {.EMPRESA = Empresa, .FIRMA = Firma, .ID = id}).ToList

            Return consulta
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' SingleOrDefault gives Nothing when no active row has this ID, and when more than one matches
    ''' it throws, which the catch also turns into Nothing.
    ''' </summary>
    Public Function verificaID(id As Integer) As ProcessoSuspensao
        Try
            Dim consulta As ProcessoSuspensao = banco.Query(Of ProcessoSuspensao)("SELECT ID,IDProcesso, IndSuspensao,IndSuspensaoDescricao, CodigoSuspensao, DataDecisao, IndDeposito FROM ProcessoSuspensao where CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID = @ID AND DELETADO IS NULL ",
            New With {.EMPRESA = Empresa, .FIRMA = Firma, .ID = id}).SingleOrDefault

            Return consulta
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

#Region "CRUD SUSPENSAO"

    Public Function InsertSuspensao(processoSuspensao As ProcessoSuspensao) As Boolean
        Try
            ' The stamp is local machine time sent as ISO 8601 text, read the same under any date
            ' format. The server converts it into the datetime column.
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' ID is left out so the identity column assigns it; MAQUINA is the local machine name
            ' and USUARIO the current Usuario value.
            banco.Execute("INSERT INTO ProcessoSuspensao (CODEMP, CODFIRMA,IDProcesso, IndSuspensao,IndSuspensaoDescricao ,CodigoSuspensao, DataDecisao, IndDeposito,MAQUINA, USUARIO, DATAHORA) VALUES (" & Empresa & " ," & Firma & ",  @IDProcesso, @IndSuspensao ,@IndSuspensaoDescricao, @CodigoSuspensao , @DataDecisao,@IndDeposito,@MAQUINA, @USUARIO,@DATAHORA)",
            New With {processoSuspensao.IDProcesso, processoSuspensao.IndSuspensao, processoSuspensao.IndSuspensaoDescricao, processoSuspensao.CodigoSuspensao, processoSuspensao.DataDecisao, processoSuspensao.IndDeposito, .MAQUINA = System.Environment.MachineName, .USUARIO = Usuario, .DATAHORA = datahora})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Soft delete that binds IDProcesso and ID straight from the passed object; it returns True
    ''' even when no row matched, since the affected count is not read.
    ''' </summary>
    Public Function DeleteSuspensao(processoSuspensao As ProcessoSuspensao) As Boolean
        Try
            banco.Execute("Update ProcessoSuspensao SET DELETADO = 1 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND IDProcesso = @IDProcesso AND ID = @ID", processoSuspensao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Marks the row in the Processo table, not its suspensions, whose DELETADO stays NULL, so List
    ''' still returns them for that process.
    ''' </summary>
    Public Function Delete(processo As Processo) As Boolean
        Try
            banco.Execute("Update Processo SET DELETADO = 1 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID", processo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rows are matched by IDProcesso and ID taken from the object, with no DELETADO filter, so a
    ''' soft-deleted row is updated too; True does not mean a row changed.
    ''' </summary>
    Public Function UpdateSuspensao(processoSuspensao As ProcessoSuspensao, codigo As Integer) As Boolean
        Try
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("Update ProcessoSuspensao SET CodigoSuspensao = @CodigoSuspensao, IndSuspensao =@IndSuspensao,IndSuspensaoDescricao = @IndSuspensaoDescricao,DataDecisao = @DataDecisao,IndDeposito = @IndDeposito, USUARIO = @USUARIO, MAQUINA = @MAQUINA, DATAHORA = @DATAHORA WHERE  CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "  AND IDProcesso = @IDProcesso AND ID = @ID",
            New With {processoSuspensao.CodigoSuspensao, processoSuspensao.IndSuspensao, processoSuspensao.IndSuspensaoDescricao, processoSuspensao.DataDecisao, processoSuspensao.IndDeposito, .USUARIO = Usuario, .MAQUINA = System.Environment.MachineName, .DATAHORA = datahora, processoSuspensao.IDProcesso, processoSuspensao.ID})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The ID comes from the parameter while IDProcesso comes from the object; a match gives 1, no
    ''' match 0, and -1 marks a query error, so callers can tell these apart.
    ''' </summary>
    Public Function VerificaProcessoSuspensao(processoSuspensao As ProcessoSuspensao, ID As Integer) As Integer
        Try
            Dim codigo As Integer = Dapper.SqlMapper.Query(Of Integer)(banco, "SELECT COUNT(*) FROM ProcessoSuspensao WHERE  CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND IDProcesso = @IDProcesso AND ID = @ID AND DELETADO IS NULL", New With {.IDProcesso = processoSuspensao.IDProcesso, .ID = ID}).SingleOrDefault
            Return codigo
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' MAX over no rows is NULL, so a company and firm with no suspensions gives Nothing rather
    ''' than 0; deleted rows are counted, and an error shows a message box and returns -1.
    ''' </summary>
    Public Function GeraCodigoProcessoSuspensao() As Integer?
        Try
            Dim codigo As Integer? = Dapper.SqlMapper.Query(Of Integer?)(banco, "SELECT MAX(ID) FROM ProcessoSuspensao WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").SingleOrDefault
            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

#End Region

#End Region


End Class

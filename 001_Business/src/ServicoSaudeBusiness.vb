' Maintains ServicoSaude records: it creates the table, checks for rows, navigates by ID, and
' inserts, updates and soft-deletes entries. Delete only sets DELETADO = 1, and the navigation,
' list and lookup reads filter on DELETADO IS NULL, so deleted rows vanish from them but keep
' their ID. GetFirst, GetPrevious, GetNext and GetLast step through live rows in ID order from a
' current ID and return Nothing past either end. Insert and Update stamp each write with the
' current user, machine name and time. Failures come back as False, Nothing, "" or -1, some after
' a message box.
Imports Dapper

Public Class ServicoSaudeBusiness
    Inherits Connection

    Public Function VerificaTabelaServicoSaude() As Boolean
        Try
            ' This counts rows for the current Empresa and Firma. Any exception also yields False,
            ' so False means either no rows or a failed query.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM ServicoSaude WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").FirstOrDefault()
            Return (retorno <> 0)
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' ID is an identity starting at 1 with step 1, and it is the primary key. DELETADO is a
    ''' nullable bit, so new rows start as NULL and count as live. Running this when the table
    ''' already exists raises a database error, which returns False.
    ''' </summary>
    Public Function CreateTableProfissional() As Boolean
        Try
            banco.Execute("CREATE TABLE ServicoSaude ( ID INT NOT NULL IDENTITY (1, 1), NOME VARCHAR (255) NOT NULL, CNPJ VARCHAR (14) NOT NULL, CNES VARCHAR (7) NOT NULL, FORMACONTRATO VARCHAR (100) NOT NULL, EMAIL VARCHAR (60), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetLast() As ServicoSaude
        Try
            ' This picks the highest live ID; with no live rows FirstOrDefault gives Nothing.
            Dim registro As ServicoSaude = banco.Query(Of ServicoSaude)("SELECT ID, NOME, CNPJ, CNES, FORMACONTRATO, EMAIL FROM SERVICOSAUDE WHERE DELETADO IS NULL ORDER BY ID DESC").FirstOrDefault()
            Return registro
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As ServicoSaude
        Try
            Dim registro As ServicoSaude = banco.Query(Of ServicoSaude)("SELECT ID, NOME, CNPJ, CNES, FORMACONTRATO, EMAIL FROM SERVICOSAUDE WHERE DELETADO IS NULL ORDER BY ID").FirstOrDefault()
            Return registro
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As Integer) As ServicoSaude
        Try
            ' Given live IDs 1, 2 and 5, GetNext(2) skips the deleted 3 and 4 and returns 5.
            ' GetNext(5) returns Nothing.
            Dim registro As ServicoSaude = banco.Query(Of ServicoSaude)("SELECT ID, NOME, CNPJ, CNES, FORMACONTRATO, EMAIL FROM SERVICOSAUDE WHERE DELETADO IS NULL AND ID > @CODIGO ORDER BY ID ASC",
                                                          New With {.CODIGO = codigo}).FirstOrDefault()
            Return registro
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As Integer) As ServicoSaude
        Try
            ' This mirrors GetNext in descending order: with live IDs 1, 2 and 5, GetPrevious(5)
            ' returns 2 and GetPrevious(1) returns Nothing.
            Dim registro As ServicoSaude = banco.Query(Of ServicoSaude)("SELECT ID, NOME, CNPJ, CNES, FORMACONTRATO, EMAIL FROM SERVICOSAUDE WHERE DELETADO IS NULL AND ID < @CODIGO ORDER BY ID DESC", New With {.CODIGO = codigo}).FirstOrDefault()
            Return registro
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GeraCodigo() As Integer?
        Try
            ' This returns the highest ID in use, including soft-deleted rows, not the next free
            ' one. An empty table yields NULL, which becomes Nothing, and a failure yields -1.
            Dim codigo As Integer? = banco.Query(Of Integer?)("SELECT MAX(ID) FROM SERVICOSAUDE").SingleOrDefault()
            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function Insert(servicoSaude As ServicoSaude) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters takes @NOME, @CNPJ and the other values from the object's
            ' properties. The extra audit values use Param-prefixed names to keep them apart from
            ' the template. ID is left out of the INSERT because the identity column assigns it.
            Dim parametros As New DynamicParameters(servicoSaude)
            parametros.Add("ParamUsuario", Usuario)
            parametros.Add("ParamMaquina", Environment.MachineName)
            parametros.Add("ParamDataHora", dataHora)
            ' The return is True whenever the statement runs, whatever row count it reports.
            banco.Execute("INSERT INTO SERVICOSAUDE ( NOME, CNPJ, CNES, FORMACONTRATO, EMAIL, Usuario, Maquina, DataHora ) VALUES ( @NOME, @CNPJ, @CNES, @FORMACONTRATO, @EMAIL, @ParamUsuario, @ParamMaquina, @ParamDataHora)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(servicoSaude As ServicoSaude) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(servicoSaude)
            parametros.Add("ParamUsuario", Usuario)
            parametros.Add("ParamMaquina", Environment.MachineName)
            parametros.Add("ParamDataHora", dataHora)
            ' The row is matched on the object's ID with no DELETADO filter, so a soft-deleted row
            ' can still be updated. If no ID matches, nothing changes and the method still returns
            ' True.
            banco.Execute("UPDATE SERVICOSAUDE SET  NOME = @NOME, CNPJ = @CNPJ, CNES = @CNES, FORMACONTRATO = @FORMACONTRATO, EMAIL = @EMAIL, Usuario = @ParamUsuario, Maquina = @ParamMaquina, Datahora = @ParamDataHora WHERE ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(servicoSaude As ServicoSaude) As Boolean
        Try
            ' Only the ID property of the passed object is used, and the row stays in the table
            ' marked deleted.
            banco.Execute("UPDATE SERVICOSAUDE SET DELETADO = 1 WHERE ID = @ID", servicoSaude)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List() As List(Of ServicoSaude)
        Try
            ' With no ORDER BY, row order is whatever the database returns.
            Return banco.Query(Of ServicoSaude)("SELECT ID, NOME, CNPJ, CNES, FORMACONTRATO, EMAIL FROM SERVICOSAUDE WHERE DELETADO IS NULL").ToList()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function GetServicoSaude(codigo As Integer) As ServicoSaude
        Try
            ' An unknown or soft-deleted ID returns Nothing.
            Return banco.Query(Of ServicoSaude)("SELECT ID, NOME, CNPJ, CNES, FORMACONTRATO, EMAIL FROM SERVICOSAUDE WHERE DELETADO IS NULL AND ID = @CODIGO ORDER BY ID", New With {.CODIGO = codigo}).FirstOrDefault()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetSingle(codigo As String) As String
        Try
            ' The ID arrives as a string and is compared as a parameter. This lookup ignores
            ' DELETADO, so it also names deleted rows. A missing ID gives Nothing, while a failed
            ' query gives an empty string.
            Dim retorno = banco.Query(Of String)("SELECT NOME FROM SERVICOSAUDE where ID = @codigo", New With {.codigo = codigo}).FirstOrDefault()
            Return retorno
        Catch ex As Exception
            Return ""
        End Try
    End Function


End Class

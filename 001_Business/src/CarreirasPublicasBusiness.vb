' Data access for public career records held in the CARREIRASPUBLICAS table, with every query
' scoped to the current Empresa and Firma values through the shared banco connection and Dapper.
' The table can be probed and created, new codes are read from the highest existing ID, and rows
' are inserted, updated or soft-deleted with a machine, user and timestamp stamp. Rows marked
' deleted stay in the table, so all reading queries skip them by requiring DELETADO to be NULL,
' while code generation and the existence count still see them. Most methods report failure
' through their return value (False, Nothing or -1) rather than throwing, and some also show a
' message box.
Imports Dapper
Imports MySql.Data.MySqlClient

Public Class CarreirasPublicasBusiness : Inherits Connection

    ''' <summary>
    ''' Returns True whenever the COUNT query runs without throwing, such as when the table exists,
    ''' and False when it throws; the count itself plays no part in the result.
    ''' </summary>
    Function VerificaTabelaBanco() As Boolean

        Try
            Dim Tabela As Integer

            Tabela = banco.Query(Of Integer)("SELECT COUNT(*) FROM CARREIRASPUBLICAS WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " ").FirstOrDefault()

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs two separate statements, so if the key step fails the method returns False even though
    ''' the table was already created.
    ''' </summary>
    Function CreateTableCarreiraPublica() As Boolean
        Try
            Dim sql As String

            sql = "CREATE TABLE CARREIRASPUBLICAS ( CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, ID INT NOT NULL, DESCRICAO VARCHAR (100) NULL, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime )"

            banco.Execute(sql)

            ' The composite key makes ID unique only within one company and branch, so the same ID
            ' can exist under other CODEMP and CODFIRMA values.
            sql = "ALTER TABLE CARREIRASPUBLICAS ADD PRIMARY KEY (CODEMP, CODFIRMA, ID)"

            banco.Execute(sql)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the highest ID for this company and branch, counting deleted rows, with no increment
    ''' applied. MAX over no rows is NULL, so an empty scope gives Nothing. Example: IDs 1, 2 and 5
    ''' give 5. A failure shows a message and gives -1.
    ''' </summary>
    Function GeraCodigo() As Integer?

        Try
            Dim valor As Integer?

            valor = banco.Query(Of Integer?)("SELECT MAX(ID) FROM CARREIRASPUBLICAS WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").SingleOrDefault()

            Return valor
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    Function Insert(carreirasPublicas As CarreirasPublicas) As Boolean
        Try
            ' The stamp is ISO 8601 text, read the same by the server under any date format.
            Dim Dia As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim sql As String
            ' Building DynamicParameters from the object exposes its Codigo and Descricao
            ' properties as @Codigo and @Descricao.
            Dim parametros As New DynamicParameters(carreirasPublicas)

            parametros.Add("MaquinaAtual", Environment.MachineName)
            parametros.Add("UsuarioAtual", Usuario)

            ' DELETADO is not written, so it stays NULL and the new row is visible to the reading
            ' queries below.
            sql = "INSERT INTO CARREIRASPUBLICAS ( CODEMP, CODFIRMA,ID, DESCRICAO, MAQUINA, USUARIO, DATAHORA ) " & _
                  "VALUES ( " & Empresa & ", " & Firma & ",@Codigo,@Descricao, " & _
                  "@MaquinaAtual, @UsuarioAtual ,'" & Dia & "' )"

            banco.Execute(sql, parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function Update(carreirasPublicas As CarreirasPublicas) As Boolean

        Try
            Dim Dia As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim sql As String
            Dim parametros As New DynamicParameters(carreirasPublicas)

            parametros.Add("UsuarioAtual", Usuario)
            parametros.Add("MaquinaAtual", Environment.MachineName)

            ' Only the description and the audit columns change; DELETADO is left as it was, so an
            ' update does not restore a deleted row.
            sql = "Update CARREIRASPUBLICAS SET DESCRICAO = @DESCRICAO, " & _
                  "USUARIO = @UsuarioAtual, " & _
                  "MAQUINA = @MaquinaAtual, " & _
                  "DATAHORA ='" & Dia & "' " & _
                  "WHERE  CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @CODIGO"

            banco.Execute(sql, parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Soft delete: the row keeps its key and stays in the table, so GeraCodigo still counts its ID
    ''' and VerificaRegistro still finds it.
    ''' </summary>
    Function DeleteUpdate(carreirasPublicas As CarreirasPublicas) As Boolean

        Try
            Dim sql As String

            sql = "Update CARREIRASPUBLICAS SET DESCRICAO = @DESCRICAO, DELETADO = 1 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @CODIGO"

            banco.Execute(sql, carreirasPublicas)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Function Getlast() As CarreirasPublicas

        Try
            Dim result As CarreirasPublicas

            ' The descending order plus FirstOrDefault gives the highest visible ID, and Nothing
            ' when the scope has no visible rows or the query throws.
            result = banco.Query(Of CarreirasPublicas)("SELECT ID AS CODIGO, DESCRICAO FROM CARREIRASPUBLICAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY CODIGO DESC", New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault()

            Return result
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Function GetFirst() As CarreirasPublicas

        Try
            Dim result As CarreirasPublicas

            result = banco.Query(Of CarreirasPublicas)("SELECT ID AS CODIGO, DESCRICAO FROM CARREIRASPUBLICAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO is null ORDER BY CODIGO ASC", New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault()

            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Finds the nearest lower visible ID. Example: with IDs 1, 3 and 4, and 3 deleted,
    ''' GetPrevious(4) returns 1. It returns Nothing before the first record.
    ''' </summary>
    Function GetPrevious(codigo As Integer) As CarreirasPublicas

        Try
            Dim result As CarreirasPublicas

            result = banco.Query(Of CarreirasPublicas)("SELECT ID AS CODIGO, DESCRICAO FROM CARREIRASPUBLICAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO is null AND ID < @codigo ORDER BY CODIGO DESC", New With {.empresa = Empresa, .firma = Firma, codigo}).FirstOrDefault()

            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetPrevious: with IDs 1, 3 and 4, and 3 deleted, GetNext(1) returns 4, and past
    ''' the last record it returns Nothing.
    ''' </summary>
    Function GetNext(codigo As Integer) As CarreirasPublicas

        Try
            Dim result As CarreirasPublicas

            result = banco.Query(Of CarreirasPublicas)("SELECT ID AS CODIGO, DESCRICAO FROM CARREIRASPUBLICAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO is null AND ID > @codigo ORDER BY CODIGO ASC", New With {.empresa = Empresa, .firma = Firma, codigo}).FirstOrDefault()

            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o Próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' A scope with no visible rows gives an empty list, while a failed query gives Nothing, so
    ''' callers can tell the two apart.
    ''' </summary>
    Function List() As List(Of CarreirasPublicas)

        Try
            Dim result As List(Of CarreirasPublicas)

            result = banco.Query(Of CarreirasPublicas)("SELECT ID AS CODIGO, DESCRICAO FROM CARREIRASPUBLICAS WHERE codemp = @EMPRESA AND codfirma = @FIRMA AND DELETADO IS NULL ORDER BY ID", New With {.empresa = Empresa, .firma = Firma}).ToList()

            Return result
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' The primary key allows at most one matching row, so SingleOrDefault gives the description or
    ''' Nothing when the ID is absent or deleted.
    ''' </summary>
    Function GetNome(codigo As Integer) As String

        Try
            Dim nome As String

            nome = banco.Query(Of String)("SELECT DESCRICAO FROM CARREIRASPUBLICAS WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID = @Codigo ", New With {.empresa = Empresa, .firma = Firma, codigo}).SingleOrDefault()

            Return nome
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Function GetCarreirasPublicas(codigo As Integer) As CarreirasPublicas

        Try
            Dim carreirasPublicas As CarreirasPublicas

            ' Gives Nothing both when the ID does not exist and when it is marked deleted.
            carreirasPublicas = banco.Query(Of CarreirasPublicas)("SELECT ID AS CODIGO, DESCRICAO FROM CARREIRASPUBLICAS WHERE codemp = @EMPRESA AND codfirma = @FIRMA AND ID = @CODIGO AND DELETADO IS NULL ORDER BY ID", New With {.empresa = Empresa, .firma = Firma, codigo}).FirstOrDefault()

            Return carreirasPublicas
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function

    Function CarreirasList(carreirasPublicas As CarreirasPublicas) As List(Of CarreirasPublicasLegislacao)

        Try
            Dim result As List(Of CarreirasPublicasLegislacao)

            ' Filters by ID within the current company and branch, skipping deleted rows.
            result = banco.Query(Of CarreirasPublicasLegislacao)("SELECT ID as codigo,descricao from CARREIRASPUBLICAS WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND DELETADO IS NULL AND ID = @Codigo ", carreirasPublicas).ToList()

            Return result
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Counts with no DELETADO filter, so a deleted ID still counts. Under the primary key the
    ''' result is 0 or 1, and -1 signals a failed query.
    ''' </summary>
    Public Function VerificaRegistro(codigo As Integer) As Integer

        Try
            Dim qtd As Integer

            qtd = banco.Query(Of Integer)("SELECT COUNT(*) FROM CARREIRASPUBLICAS WHERE  CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @CODIGO", New With {.Codigo = codigo}).SingleOrDefault()

            Return qtd
        Catch ex As Exception
            Return -1
        End Try
    End Function

End Class

' Stores and reads links between a worker and a work environment in the
' TrabalhadorAmbienteTrabalho table, using Dapper on the inherited banco connection and filtering
' by the inherited Empresa and Firma values. The table is created on demand, and rows are then
' listed, inserted, updated and soft-deleted by setting DELETADO. List and VerificaID treat rows
' whose DELETADO is NULL as live. Each method catches any exception and turns it into a return
' value.
Imports MySql.Data.MySqlClient
Imports Dapper

Public Class TrabAmbTrabBusiness
    Inherits Connection

#Region "CREATES"

    Public Function VerificaTabelaTrabalhadorAmbienteTrabalho() As Boolean
        Try
            ' The count covers every row of the current Empresa, whatever its firm. For example, 3
            ' rows give True and 0 rows give False.
            Dim VerificaTabela As Integer = banco.Query(Of Integer)(
                "SELECT COUNT(*) FROM TrabalhadorAmbienteTrabalho WHERE CODEMP = " & Empresa & "").FirstOrDefault
            Return If(VerificaTabela <> 0, True, False)
        Catch ex As Exception
            ' A failed query, such as one against a table that does not exist, also gives False,
            ' the same as zero rows.
            Return False
        End Try
    End Function

    Public Function CreateTableTrabalhadorAmbienteTrabalho() As Boolean
        Try
            ' ID is an identity column, so the inserts leave it out. DELETADO has no default, so
            ' new rows hold NULL, which the live-row filters expect.
            banco.Execute(
                "CREATE TABLE TrabalhadorAmbienteTrabalho ( " &
                "ID INT NOT NULL IDENTITY (1, 1), " &
                "CODEMP INT NOT NULL, " &
                "CODFIRMA INT NOT NULL, " &
                "CHAPA bigint, " &
                "IDAmbienteTrabalho INT, " &
                "Data datetime, " &
                "DescricaoAtividades nvarchar (999), " &
                "DELETADO BIT, " &
                "MAQUINA VARCHAR (50) NOT NULL, " &
                "USUARIO VARCHAR (50) NOT NULL, " &
                "DATAHORA datetime PRIMARY KEY (ID)" &
                ")")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "CRUD"

    Function List(codigo As Integer) As List(Of TrabAmbTrab)
        Try
            ' CHAPA is aliased to Codigo for mapping. Descricao joins the environment id and the
            ' text, so 7 and "Solda" become "7 - Solda".
            Dim lista As List(Of TrabAmbTrab) = banco.Query(Of TrabAmbTrab)(
                "SELECT ID, CHAPA AS Codigo, IDAmbienteTrabalho, DescricaoAtividades, Data, " &
                "CONVERT ( VARCHAR (10), IDAmbienteTrabalho ) + ' - ' + DescricaoAtividades AS Descricao " &
                "FROM TrabalhadorAmbienteTrabalho " &
                "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = @CODIGO AND DELETADO IS NULL",
                New With {.CODIGO = codigo}
            ).ToList()
            Return lista
        Catch ex As Exception
            ' Callers get Nothing on failure, not an empty list, so they must check for both.
            Return Nothing
        End Try
    End Function

    Public Function Insert(trabalhador As TrabAmbTrab) As Boolean
        Try
            ' The invariant ISO-style format keeps the stored timestamp independent of the local
            ' culture settings.
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The parameters are built from trabalhador's properties, which supply @Codigo,
            ' @IDAmbienteTrabalho, @DescricaoAtividades and @Data. USUARIO is added from the
            ' inherited Usuario.
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("USUARIO", Usuario)
            banco.Execute(
                "INSERT INTO TrabalhadorAmbienteTrabalho (" &
                " CODEMP, CODFIRMA, CHAPA, IDAmbienteTrabalho, DescricaoAtividades, Data, USUARIO, MAQUINA, DATAHORA ) " &
                "VALUES ( " & Empresa & ", " & Firma & ", @Codigo, @IDAmbienteTrabalho, @DescricaoAtividades, @Data, @USUARIO, '" & Environment.MachineName & "', '" & datahora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(trabalhador As TrabAmbTrab) As Boolean
        Try
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("USUARIO", Usuario)
            ' The row is found by ID within the current company and firm, so CHAPA itself can be
            ' changed here.
            banco.Execute(
                "UPDATE TrabalhadorAmbienteTrabalho SET CHAPA = @Codigo, IDAmbienteTrabalho = @IDAmbienteTrabalho, DescricaoAtividades = @DescricaoAtividades, Data = @Data, " &
                "USUARIO = @USUARIO, MAQUINA = '" & Environment.MachineName & "', " &
                "DATAHORA = '" & datahora & "' " &
                "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteUpdate(trabalhador As TrabAmbTrab) As Boolean
        Try
            ' Only a row that matches both the worker's Codigo and its ID is flagged. The audit
            ' columns stay untouched.
            banco.Execute(
                "UPDATE TrabalhadorAmbienteTrabalho SET DELETADO = 1 " &
                "WHERE CHAPA = @Codigo AND ID = @ID", trabalhador)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function VerificaID(ID As Integer) As Integer
        Try
            ' Since ID is the primary key, a live row gives 1 and a deleted or absent row gives 0.
            Dim quantidade As Integer = banco.Query(Of Integer)(
                "SELECT COUNT(*) FROM TrabalhadorAmbienteTrabalho " &
                "WHERE DELETADO IS NULL AND ID = @ID",
                New With {.ID = ID}
            ).SingleOrDefault()
            Return quantidade
        Catch ex As Exception
            MsgBox("Erro ao verificar CNPJ!", MsgBoxStyle.Critical)
            ' Returning 1 on error makes callers that treat non-zero as existing see the ID as
            ' taken.
            Return 1
        End Try
    End Function

#End Region

End Class

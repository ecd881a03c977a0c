' Manages AmbienteTrabalhoAtividades rows, which link an IDAmbienteTrabalho to activity codes in
' CodAtiv. No query here filters by company or firm. List resolves descriptions from Tabela28 in
' the FolhaAuxiliar database, the Verifica methods count active rows per ambiente or per
' code/ambiente pair, and deletion only sets DELETADO. Every method catches its own exceptions and
' returns False, Nothing or -1 instead.
Imports Dapper
Imports System.Data.SqlClient

Public Class CondAtividadesPerigosasBusiness
    Inherits Connection

    Public Function VerificaTabelaAmbienteTrabalhoAtividades() As Boolean

        Try

            ' Counts the whole table with no WHERE clause. A non-zero count gives True, while zero
            ' rows or a missing table (the query throws and lands in the Catch) both give False.
            Dim result = banco.Query(Of Integer)("SELECT COUNT(*) FROM AmbienteTrabalhoAtividades").FirstOrDefault

            Return result

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Cria tabela de atividades insalubres ou perigosas
    ''' </summary>
    ''' <returns>Booleano</returns>
    Public Function CreateTableAmbienteTrabalhoAtividades() As Boolean

        Try

            ' The key spans ID, IDAmbienteTrabalho and CodAtiv, and ID is identity-generated.
            ' DELETADO starts NULL, which reads treat as active.
            banco.Execute("CREATE TABLE AmbienteTrabalhoAtividades ( " &
                          "ID INT NOT NULL IDENTITY (1, 1), " &
                          "IDAmbienteTrabalho bigint, " &
                          "CodAtiv nvarchar (6), " &
                          "DELETADO BIT, " &
                          "MAQUINA VARCHAR (50) NOT NULL, " &
                          "USUARIO VARCHAR (50) NOT NULL, " &
                          "DATAHORA datetime " &
                          "PRIMARY KEY ( " &
                          "ID, " &
                          "IDAmbienteTrabalho, " &
                          "CodAtiv ))")

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Function List(ByVal IDAmbienteTrabalho As String) As List(Of CondAtividadesPerigosas)
        Try
            ' The join reaches another database by its three-part name, so that database must be
            ' reachable from the same connection. Rows whose CodAtiv has no Tabela28 match are
            ' left out. The label is CodAtiv, then " - ", then the DESCRICAO from Tabela28.
            Dim retorno = banco.Query(Of CondAtividadesPerigosas)("SELECT A.ID, A.IDAmbienteTrabalho, A.CodAtiv, " &
                                                                  "CONVERT (VARCHAR(10), A.CodAtiv) + ' - ' + T28.DESCRICAO AS DescricaoCodAtiv " &
                                                                  "FROM AmbienteTrabalhoAtividades A " &
                                                                  "INNER JOIN [FolhaAuxiliar].[dbo].Tabela28 T28 " &
                                                                  "ON T28.CODIGO = A.CodAtiv " &
                                                                  "WHERE IDAmbienteTrabalho = @IDAmbienteTrabalho AND A.DELETADO IS NULL",
                                                                  New With {.IDAmbienteTrabalho = IDAmbienteTrabalho}).ToList
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GeraCodigo() As Nullable(Of Integer)
        Try
            ' MAX over the whole table, not per ambiente. It gives Nothing when the table is empty
            ' and -1 on error.
            Dim retorno As Nullable(Of Integer) = banco.Query(Of Nullable(Of Integer))("SELECT MAX(ID) FROM AmbienteTrabalhoAtividades").SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", vbCritical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Verifica registros da atividade insalubre ou perigosa
    ''' </summary>
    Public Function VerificaCondAtividadesPerigosas(ByVal codigo As String)
        Try
            ' Returns the number of active activity rows for the ambiente (an Integer inside an
            ' Object), or False on error. Zero means nothing is linked yet.
            Dim retorno = banco.Query(Of Integer)("SELECT COUNT (IDAmbienteTrabalho) FROM AmbienteTrabalhoAtividades WHERE IDAmbienteTrabalho = @Codigo AND DELETADO IS NULL",
                                                  New With {.Codigo = codigo}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaRegistro(ByVal codigo As String, ByVal IDAmbienteTrabalho As String)
        Try
            ' Counts active rows for this exact pair of code and ambiente. A non-zero result means
            ' the activity is already linked to that ambiente.
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AmbienteTrabalhoAtividades " &
                                                             "WHERE CodAtiv = @Codigo AND IDAmbienteTrabalho = @IDAmbienteTrabalho AND DELETADO IS NULL",
                                                 New With {.codigo = codigo, .IDAmbienteTrabalho = IDAmbienteTrabalho}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Insert(ByVal atividades As CondAtividadesPerigosas) As Boolean
        Try
            ' Formatted with the invariant culture in ISO form with a T separator and inlined, so
            ' the value SQL Server stores does not depend on regional settings.
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(atividades)
            parametros.Add("UsuarioLog", [Shared].Usuario)
            parametros.Add("MaquinaLog", Environment.MachineName)
            ' IDAmbienteTrabalho and CodAtiv come from the object's properties, and the log
            ' columns come from the added parameters. ID is assigned by the identity column.
            banco.Execute("INSERT INTO AmbienteTrabalhoAtividades ( " &
                          "IDAmbienteTrabalho, " &
                          "CodAtiv, " &
                          "USUARIO, " &
                          "MAQUINA, " &
                          "DATAHORA ) " &
                          "VALUES ( " &
                          "@IDAmbienteTrabalho, " &
                          "@CodAtiv, " &
                          "@UsuarioLog, " &
                          "@MaquinaLog, " &
                          "'" & datahora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteUpdate(ByVal atividades As CondAtividadesPerigosas) As Boolean
        Try
            ' Soft delete matched on ID alone. List and both Verifica methods then stop seeing the
            ' row.
            banco.Execute("UPDATE AmbienteTrabalhoAtividades SET DELETADO = 1 WHERE ID = @ID", atividades)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

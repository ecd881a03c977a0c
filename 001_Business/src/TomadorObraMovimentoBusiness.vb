' Keeps TomadorObraMovimento rows (Ano, Mes, Fatura, Retido, SalarioFamilia, DataServico) for a
' tomador referenced by IdTomador, all on the banco connection. Setup methods check for the table
' and create it. Insert, Update and Delete write rows, and GetFirst, GetLast, GetPrevious and
' GetNext step through active rows in ID order. Delete only sets Deletado to 1, and every read
' except VerificaTabelaTomadorObraMovimento, VerificaCodigo and GeraCodigo skips such rows.
Imports System.Data.SqlClient
Imports Dapper

Public Class TomadorObraMovimentoBusiness
    Inherits Connection

    Public Function VerificaTabelaTomadorObraMovimento() As Boolean
        Try
            Dim Resultado As Integer

            ' True when the table holds any row, deleted ones included; False when it is empty or
            ' the query fails, for example because the table does not exist.
            Resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM TomadorObraMovimento").FirstOrDefault

            Return Resultado
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function CreateTableTomadorObraMovimento() As Boolean

        Try
            ' ID is a server-assigned identity and primary key, the amounts are money columns, and
            ' a nullable DELETADO marks removal; any failure, including an existing table, returns
            ' False.
            banco.Execute("CREATE TABLE TomadorObraMovimento ( " &
                          "IdTomador INT, " &
                          "ID INT NOT NULL IDENTITY (1, 1), " &
                          "Ano INT, " &
                          "Mes INT, " &
                          "Fatura money, " &
                          "Retido money, " &
                          "SalarioFamilia money, " &
                          "DataServico datetime, " &
                          "DELETADO BIT, " &
                          "MAQUINA VARCHAR (50) NOT NULL, " &
                          "USUARIO VARCHAR (50) NOT NULL, " &
                          "DATAHORA datetime " &
                          "PRIMARY KEY (ID)" &
                          ")")

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function GetTomadorObraMovimento(codigo As Integer) As TomadorObraMovimento
        Try
            Dim Resultado As TomadorObraMovimento

            ' ID is the primary key, so at most one row matches and the ORDER BY has no effect; a
            ' deleted or unknown ID returns Nothing.
            Resultado = banco.Query(Of TomadorObraMovimento)("SELECT IdTomador, ID, Ano, Mes, Fatura, Retido, SalarioFamilia, DataServico FROM TomadorObraMovimento WHERE Id = @ID AND DELETADO IS NULL ORDER BY Id DESC", New With {.ID = codigo}).FirstOrDefault

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function VerificaCodigo(IdTomador As String) As Integer
        Try
            Dim resultado As Integer

            ' Counts every movement for the tomador, deleted ones included; on error it shows a
            ' message and returns 1, the same as a found movement.
            resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM TomadorObraMovimento WHERE IdTomador = @IdTomador", New With {.IdTomador = IdTomador}).SingleOrDefault

            Return resultado
        Catch
            MsgBox("Erro ao verificar Codigo Tomador!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function
    Public Function GeraCodigo() As Integer?
        Try
            Dim Resultado As Integer?

            ' MAX also covers deleted rows, so with IDs 1, 2 and 5 where 5 is deleted the result
            ' is 5. An empty table gives NULL, which is returned as Nothing, and an error gives -1
            ' after a message.
            Resultado = banco.Query(Of Integer?)("SELECT MAX (ID) FROM TomadorObraMovimento").SingleOrDefault

            Return Resultado
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    Public Function List() As List(Of TomadorObraMovimento)
        Try
            Dim Resultado As List(Of TomadorObraMovimento)

            ' The inner join keeps only movements whose IdTomador exists in TomadorObra, and
            ' Descricao joins the id and the name, so 7 and name N give '7 - N'. On error a
            ' message is shown and an empty list, not Nothing, is returned.
            Resultado = banco.Query(Of TomadorObraMovimento)("SELECT TM.IdTomador, CONVERT (VARCHAR(10), TM.IdTomador) + ' - ' + T.NomeTomador AS Descricao, TM.ID, TM.Ano, TM.Mes, TM.Fatura, TM.Retido, TM.SalarioFamilia, TM.DataServico FROM TomadorObraMovimento TM INNER JOIN TomadorObra T ON T.ID = TM.IdTomador WHERE TM.DELETADO IS NULL").ToList

            Return Resultado
        Catch ex As Exception
            MsgBox("Erro ao listar movimentos!", MsgBoxStyle.Critical)
            Return New List(Of TomadorObraMovimento)
        End Try
    End Function
    Public Function GetLast() As TomadorObraMovimento
        Try
            Dim Resultado As TomadorObraMovimento
            ' Gives the latest active movement by ID, or Nothing when none remain or the query
            ' fails.
            Resultado = banco.Query(Of TomadorObraMovimento)("SELECT IdTomador, ID, Ano, Mes, Fatura, Retido, SalarioFamilia, DataServico " &
                                                           "FROM TomadorObraMovimento " &
                                                           "WHERE DELETADO IS NULL " &
                                                           "ORDER BY Id DESC").FirstOrDefault
            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function GetFirst() As TomadorObraMovimento
        Try
            Dim Resultado As TomadorObraMovimento
            ' Gives the earliest active movement by ID, or Nothing when none remain or the query
            ' fails.
            Resultado = banco.Query(Of TomadorObraMovimento)("SELECT IdTomador, ID, Ano, Mes, Fatura, Retido, SalarioFamilia, DataServico " &
                                                           "FROM TomadorObraMovimento " &
                                                           "WHERE DELETADO IS NULL " &
                                                           "ORDER BY Id ASC").FirstOrDefault
            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function GetPrevious(codigo As Integer) As TomadorObraMovimento

        Try
            Dim resultado As TomadorObraMovimento
            ' Finds the nearest active ID below codigo, skipping deleted rows: with active IDs 3,
            ' 4 and 9, codigo 9 gives 4 and codigo 3 gives Nothing.
            resultado = banco.Query(Of TomadorObraMovimento)("SELECT IdTomador, ID, Ano, Mes, Fatura, Retido, SalarioFamilia, DataServico " &
                                                                "FROM TomadorObraMovimento " &
                                                                "WHERE DELETADO IS NULL AND ID < @codigo " &
                                                                "ORDER BY ID DESC", New With {.codigo = codigo}).FirstOrDefault
            Return resultado
        Catch
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As Integer) As TomadorObraMovimento

        Try
            Dim resultado As TomadorObraMovimento
            ' Mirrors GetPrevious upward: with active IDs 3, 4 and 9, codigo 4 gives 9 and codigo
            ' 9 gives Nothing, and codigo need not be an existing ID.
            resultado = banco.Query(Of TomadorObraMovimento)("SELECT IdTomador, ID, Ano, Mes, Fatura, Retido, SalarioFamilia, DataServico " &
                                                                "FROM TomadorObraMovimento " &
                                                                "WHERE DELETADO IS NULL AND ID > @codigo " &
                                                                "ORDER BY ID ASC", New With {.codigo = codigo}).FirstOrDefault
            Return resultado
        Catch
            Return Nothing
        End Try
    End Function

    Public Function Insert(TomadorObras As TomadorObraMovimento) As Boolean
        Try
            ' The invariant ISO 8601 text with a 'T' is read the same by SQL Server under any
            ' date-format setting, and it is spliced in as the DATAHORA literal.
            Dim Agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Model properties become parameters by name, and machine and user are added
            ' separately for the audit columns.
            Dim Parametros As New DynamicParameters(TomadorObras)
            Parametros.Add("MaquinaAtual", Environment.MachineName)
            Parametros.Add("UsuarioAtual", Usuario)

            ' ID is left to the identity column and DELETADO to NULL, so the new row is active and
            ' visible to the navigation queries.
            banco.Execute("INSERT INTO TomadorObraMovimento ( " &
                          "IdTomador, " &
                          "Ano, " &
                          "Mes, " &
                          "Fatura, " &
                          "Retido, " &
                          "SalarioFamilia, " &
                          "DataServico, " &
                          "MAQUINA, " &
                          "USUARIO, " &
                          "DATAHORA " &
                          ") VALUES ( " &
                          "@IdTomador, " &
                          "@Ano, " &
                          "@Mes, " &
                          "@Fatura, " &
                          "@Retido, " &
                          "@SalarioFamilia, " &
                          "@DataServico, " &
                          "@MaquinaAtual, " &
                          "@UsuarioAtual, " &
                          "'" & Agora & "' " &
                          ")", Parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(TomadorObras As TomadorObraMovimento) As Boolean
        Try
            Dim Agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Parametros As New DynamicParameters(TomadorObras)
            Parametros.Add("MaquinaAtual", Environment.MachineName)
            Parametros.Add("UsuarioAtual", Usuario)

            ' Every data column and the audit columns are rewritten for the model's ID. A deleted
            ' row is still updated because the WHERE clause does not check Deletado.
            banco.Execute("UPDATE TomadorObraMovimento SET " &
                        "IdTomador = @IdTomador, " &
                        "Ano = @Ano, " &
                        "Mes = @Mes, " &
                        "Fatura = @Fatura, " &
                        "Retido = @Retido, " &
                        "SalarioFamilia = @SalarioFamilia, " &
                        "DataServico = @DataServico, " &
                        "MAQUINA = @MaquinaAtual, " &
                        "USUARIO = @UsuarioAtual, " &
                        "DATAHORA = '" & Agora & "' " &
                        "WHERE Id = @ID ", Parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Delete(TomadorObras As TomadorObraMovimento) As Boolean
        Try
            Dim Agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Parametros As New DynamicParameters(TomadorObras)
            Parametros.Add("MaquinaAtual", Environment.MachineName)
            Parametros.Add("UsuarioAtual", Usuario)

            ' Soft delete: the row stays, but Deletado = 1 hides it from the filtered reads, and
            ' the audit columns record who removed it and when.
            banco.Execute("UPDATE TomadorObraMovimento SET Deletado = 1, " &
                        "MAQUINA = @MaquinaAtual, " &
                        "USUARIO = @UsuarioAtual, " &
                        "DATAHORA = '" & Agora & "' WHERE Id = @ID", Parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

' Reads and writes server connection records in TbWebServidor through the inherited banco
' connection, using Nome as the column that identifies a record for name checks and updates.
Imports System.Data.SqlClient
Imports Dapper

Public Class WebServidorBusiness
    Inherits Connection

    Public Function GetLast() As WebServidor
        Try
            ' With no ORDER BY, this returns whichever row the server yields first, or Nothing
            ' when the table is empty.
            Return banco.Query(Of WebServidor)("SELECT Nome,Host,Banco,Porta,[User],Senha " +
                                            "FROM TbWebServidor").FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaNome(ByVal nome As String) As String
        Try
            ' The count is returned as text, so no match gives "0" rather than Nothing; Nothing
            ' means the query failed and the message was shown.
            Return banco.Query(Of String)("SELECT COUNT(*) FROM TbWebServidor WHERE NOME  = @Nome",
                                     New With {.Nome = nome}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar Nome!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    Public Function Insert(ByVal webServidor As WebServidor) As Boolean
        Try
            ' [User] is bracketed because USER is a reserved word in T-SQL.
            banco.Execute("INSERT INTO TbWebServidor (Nome, Host, Banco, Porta, [User], Senha) " +
                            "VALUES (@Nome, @Host, @Banco, @Porta, @User, @Senha)", webServidor)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal webServidor As WebServidor) As Boolean
        Try
            ' Nome only selects the row and is never changed; a name with no row changes nothing
            ' and still returns True.
            banco.Execute("Update TbWebServidor SET Host = @Host, Banco = @Banco, Porta = @Porta, " +
                          "[User] = @User, Senha = @Senha " +
                          "WHERE NOME = @NOME", webServidor)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

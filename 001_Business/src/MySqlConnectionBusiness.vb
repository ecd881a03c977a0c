' Loads the MySQL connection settings stored in TbWebServidor through the inherited banco
' connection.
Imports Business.Connection
Imports Dapper

Public Class MySqlConnectionBusiness
    Inherits Connection

    Public Function BuscarBancoMySql() As MySqlBanco
        Try
            ' Only the first row is used, and the aliases match the MySqlBanco property names. An
            ' empty table gives Nothing.
            Dim tbWebServidor As MySqlBanco = banco.Query(Of MySqlBanco)("SELECT Host AS IP, Banco, [User] AS UserID, Senha, Porta FROM TbWebServidor").FirstOrDefault

            Return tbWebServidor
        Catch ex As Exception
            MsgBox("Erro ao buscar dados de conexão com banco MySql na TbWebServidor", vbCritical, "BuscarBancoMySql")
            Return Nothing
        End Try

    End Function

End Class

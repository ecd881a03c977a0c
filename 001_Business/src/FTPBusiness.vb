' Checks for the FTP_FOLHA table on the inherited conn connection and creates it, turning any
' exception into False without a message.
Imports Dapper

Public Class FTPBusiness
    Inherits Connection

    Public Function VerificaTabelaBanco() As Boolean
        Try
            ' The count is thrown away; only whether the query throws decides the result, so any
            ' failure gives False, not just a missing table.
            Dim TabelaBanco = conn.Query(Of Integer)("SELECT COUNT(*) FROM FTP_FOLHA").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    Public Function CreateTableFTP_FOLHA() As Boolean
        Dim commandText As String
        commandText = "CREATE TABLE FTP_FOLHA ( ID INTEGER PRIMARY KEY AUTO_INCREMENT, NOME VARCHAR (20), CAMINHO VARCHAR (50), CHECKSUM VARCHAR (50), SITUACAO BIT, TAMANHO VARCHAR (50), MAQUINA VARCHAR (50), USUARIO VARCHAR (50), DATAHORA datetime )"

        Try
            conn.Execute(commandText)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

' Reads, counts, inserts and clears rows of the Brazao table through the Dapper connection
' inherited from Connection. Each method catches its own exceptions and returns a fallback instead
' of throwing, so callers must check for Nothing, 0 or False. Delete removes every row, so calling
' Delete before Insert leaves a single stored value.
Imports Dapper

Public Class BrazaoBusiness
    Inherits Connection

    Public Function GetBrazao() As Brazao
        Try
            Dim query As String = "SELECT Brazao FROM Brazao"
            ' FirstOrDefault gives Nothing when the table is empty, the same value the Catch
            ' returns after a failed query.
            Dim result = banco.Query(Of Brazao)(query).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar Brazão!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaBrazao() As Integer
        Try
            Dim query As String = "SELECT COUNT (*) FROM Brazao"
            Dim result = banco.Query(Of Integer)(query).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar Brazão!", MsgBoxStyle.Information)
            Return 0
        End Try
    End Function

    Public Function Insert(brazao As Brazao) As Boolean
        Try
            Dim sql As String = "INSERT INTO Brazao (Brazao) VALUES (@Brazao)"
            ' Dapper fills @Brazao from the Brazao property of the passed object.
            banco.Execute(sql, brazao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete() As Boolean
        Try
            Dim sql As String = "DELETE FROM Brazao"
            banco.Execute(sql)
            Return True
        Catch ex As Exception

            Return False
        End Try
    End Function

End Class

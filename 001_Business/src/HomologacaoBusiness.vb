Imports Dapper

Public Class HomologacaoBusiness
    Inherits Connection

    ''' <summary>
    ''' The descending sort puts the highest HOMOLOGACAO first, so the method returns that value. It
    ''' returns Nothing when the table is empty or the query fails.
    ''' </summary>
    Public Function GetLast() As Model.Homologacao
        Try
            Return banco.Query(Of Model.Homologacao)("SELECT HOMOLOGACAO FROM TBRESCISAOHOMOLOGACAO ORDER BY HOMOLOGACAO DESC").FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of Model.Homologacao)
        Try
            Return banco.Query(Of Model.Homologacao)("SELECT HOMOLOGACAO FROM TBRESCISAOHOMOLOGACAO").ToList()
        Catch ex As Exception
            MsgBox("Erro ao Carregar registros!", MsgBoxStyle.Information)
            ' Returns an empty list on error, so callers can iterate the result without checking
            ' for Nothing.
            Return New List(Of Model.Homologacao)
        End Try
    End Function

    Public Function Updade(homologacao As Model.Homologacao) As Boolean
        Try
            ' There is no WHERE clause, so every row gets the HOMOLOGACAO value that Dapper reads
            ' from the argument.
            banco.Execute("UPDATE TBRESCISAOHOMOLOGACAO SET HOMOLOGACAO =@HOMOLOGACAO", homologacao)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


End Class

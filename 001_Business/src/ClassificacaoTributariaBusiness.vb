' Reads tax classification codes and their descriptions from CLASSIFICACAOTRIBUTARIA with Dapper
' over the inherited banco connection.
Imports Dapper
Imports Model
Public Class ClassificacaoTributariaBusiness
     Inherits Connection

    ''' <summary>
    ''' Returns Nothing when the code has no row but an empty string when the query throws, so
    ''' callers can tell the two cases apart.
    ''' </summary>
    Public Function GetSingle(codigo As String) As String
        Try
            Const sql As String = "SELECT DESCRICAO FROM CLASSIFICACAOTRIBUTARIA WHERE CODIGO = @CODIGO"
            Return banco.Query(Of String)(sql, New With {.CODIGO = codigo}).FirstOrDefault
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Rows come back unordered, and Nothing is returned on failure.
    ''' </summary>
    Public Function List() As List(Of ClassificacaoTributaria)
        Try
            Dim sql As String = "SELECT CODIGO, DESCRICAO FROM CLASSIFICACAOTRIBUTARIA"
            Return banco.Query(Of ClassificacaoTributaria)(sql).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class

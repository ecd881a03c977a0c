' Reads the VINCULO lookup table through the inherited banco connection: the full code and
' description list, one description by code, and a count used to test whether a code exists.
Imports System.Data.SqlClient
Imports Dapper

Public Class VinculoBusiness

    Inherits Connection

    Public Function List() As List(Of Vinculo)
        Try
            Return banco.Query(Of Vinculo)("SELECT CODIGO, DESCRICAO FROM VINCULO").ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetDescricao(ByVal codigo As String) As String
        Try
            ' An unknown code gives Nothing, while a failed query gives an empty string after the
            ' message.
            Return banco.Query(Of String)("SELECT DESCRICAO FROM VINCULO WHERE CODIGO = @Codigo",
                                     New With {.Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do vinculo!", MsgBoxStyle.Critical, "GetDescricao")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The count comes back boxed in Object, so Nothing on failure stays distinct from a count of
    ''' 0.
    ''' </summary>
    Public Function ContarVinculo(ByVal codigo As Integer) As Object
        Try
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM VINCULO WHERE CODIGO = @Codigo",
                                     New With {.Codigo = codigo}).SingleOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class

' Reads the NATUREZAJURIDICA lookup table through the inherited banco connection, either one code
' at a time or in full.
Imports System.Data.SqlClient
Imports Dapper

Public Class NaturezaJuridicaBusiness
    Inherits Connection

    Public Function GetSingle(codigo As String) As String
        Try
            Dim Resultado As String

            ' Dapper fills a String from the first selected column, so DESCRICAO comes back; an
            ' unknown code gives Nothing and a query error gives an empty string.
            Resultado = banco.Query(Of String)("SELECT DESCRICAO,GRUPO FROM NATUREZAJURIDICA WHERE CODIGO = @CODIGO", New With {.Codigo = codigo}).FirstOrDefault

            Return Resultado
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function List() As List(Of NaturezaJuridica)
        Try
            Dim Resultado As List(Of NaturezaJuridica)

            Resultado = banco.Query(Of NaturezaJuridica)("SELECT CODIGO,DESCRICAO,GRUPO FROM NATUREZAJURIDICA").ToList

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class

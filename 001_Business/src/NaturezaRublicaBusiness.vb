' Loads every row of TABELA03 from the bancoAuxiliar connection, ordered by CODIGO, as
' NaturezaRublica objects; any query error yields Nothing instead of a list.
Imports System.Data.SqlClient
Imports Dapper

Public Class NaturezaRublicaBusiness
    Inherits Connection

    Public Function List() As List(Of NaturezaRublica)
        Try
            Dim Resultado As List(Of NaturezaRublica)

            Resultado = bancoAuxiliar.Query(Of NaturezaRublica)("SELECT CODIGO, NOME, DESCRICAO FROM TABELA03 ORDER BY CODIGO").ToList

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class

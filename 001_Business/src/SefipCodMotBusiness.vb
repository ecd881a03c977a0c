' Reads the FGTS code table with Dapper through the inherited banco connection. It returns either
' the full list of code and description pairs or one description looked up by code.
Imports System.Collections.Generic
Imports MySql.Data.MySqlClient
Imports Dapper

Public Class SefipCodMotBusiness
    Inherits Connection

    Public Function List() As List(Of SefipCodMot)
        Try
            Dim lista As List(Of SefipCodMot) = banco.Query(Of SefipCodMot)("SELECT CODIGO, DESCRICAO FROM FGTS ").ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing when the code is not found but an empty string on a query error, so callers
    ''' can tell the two cases apart.
    ''' </summary>
    Public Function GetSingle(ByVal codigo As String) As String
        Try
            Dim obj As String = banco.Query(Of String)("SELECT DESCRICAO FROM FGTS where codigo = @codigo", New With {Key .Codigo = codigo}).FirstOrDefault
            Return obj
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class

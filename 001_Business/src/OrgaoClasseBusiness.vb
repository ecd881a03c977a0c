' Reads the ORGAOCLASSE lookup table on the bancoAuxiliar connection, either as a full list or as
' one description by ID.
Imports System.Data.SqlClient
Imports Dapper

Public Class OrgaoClasseBusiness
    Inherits Connection

    Public Function List() As List(Of OrgaoClasse)
        Try
            Dim Resultado As List(Of OrgaoClasse)

            Resultado = bancoAuxiliar.Query(Of OrgaoClasse)("SELECT ID,DESCRICAO FROM ORGAOCLASSE").ToList

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetSingle(codigo As String) As String
        Try
            Dim Resultado As String

            ' No matching ID gives Nothing from FirstOrDefault, while a query failure gives an
            ' empty string, so callers can tell the two apart.
            Resultado = bancoAuxiliar.Query(Of String)("SELECT DESCRICAO FROM ORGAOCLASSE where ID = @codigo", New With {.codigo = codigo}).FirstOrDefault

            Return Resultado
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class

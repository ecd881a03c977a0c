' Looks up CID codes and names in FolhaAuxiliar, with variants that keep only entries valid for a
' given sex. Errors are swallowed silently and the caller gets Nothing.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports Dapper

Public Class CidBusiness
    Inherits Connection

    Public Function CidList() As List(Of Cid)
        Try
            Dim result As List(Of Cid) = banco.Query(Of Cid)("SELECT Codigo, Nome FROM [FolhaAuxiliar].[dbo].CID").ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function CidFaltasList(sexo As String) As List(Of Cid)
        Try
            ' This keeps entries marked 'I' plus those whose SEXO equals the argument. So passing
            ' 'F' returns the 'I' and 'F' rows.
            Dim result As List(Of Cid) = banco.Query(Of Cid)("SELECT Codigo, Nome FROM [FolhaAuxiliar].[dbo].CID WHERE ( SEXO = 'I' OR SEXO = @sexo )", New With {.sexo = sexo}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetCid(codigo As String) As String
        Try
            ' SingleOrDefault returns Nothing for an unknown code. Duplicate codes make it throw,
            ' and that also ends as Nothing.
            Dim retorno As String = banco.Query(Of String)("SELECT Nome FROM [FolhaAuxiliar].[dbo].CID WHERE Codigo = @codigo", New With {.codigo = codigo}).SingleOrDefault()
            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetCidFaltas(codigo As String, sexo As String) As String
        Try
            Dim retorno As String = banco.Query(Of String)("SELECT Nome FROM [FolhaAuxiliar].[dbo].CID WHERE Codigo = @codigo AND ( SEXO = 'I' OR SEXO = @sexo )", New With {.codigo = codigo, .sexo = sexo}).SingleOrDefault()
            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class

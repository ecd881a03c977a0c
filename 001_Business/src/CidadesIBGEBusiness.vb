' Looks up municipalities in the FolhaAuxiliar CidadeIBGE table, by code or by name, mapping
' CodigoIBGECidade onto the Codigo property. Each method fills only the columns it selects.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports Dapper

Public Class CidadesIBGEBusiness
    Inherits Connection

    Public Function List() As List(Of CidadesIBGE)
        Try
            Dim result As List(Of CidadesIBGE) = banco.Query(Of CidadesIBGE)("SELECT CodigoIBGECidade as Codigo, Cidade, Estado FROM [FolhaAuxiliar].[dbo].CidadeIBGE").ToList()
            Return result

        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' There is no return type, so the result is an Object holding a CidadesIBGE with only Cidade
    ''' and Estado set.
    ''' </summary>
    Public Function GetCodigo(codigo As String)
        Try
            Dim result As CidadesIBGE = banco.Query(Of CidadesIBGE)("SELECT Cidade, Estado FROM [FolhaAuxiliar].[dbo].CidadeIBGE WHERE  CodigoIBGECidade = @Codigo", New With {.Codigo = codigo}).FirstOrDefault()
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar código da Cidade!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(nome As String)
        Try
            ' The match is on the exact city name. If several states share that name, only the
            ' first row returned is used.
            Dim result As CidadesIBGE = banco.Query(Of CidadesIBGE)("SELECT CodigoIBGECidade as Codigo, Estado FROM [FolhaAuxiliar].[dbo].CidadeIBGE WHERE  Cidade = @nome", New With {.nome = nome}).FirstOrDefault()
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar nome da Cidade!", MsgBoxStyle.Critical)
            Return Nothing
        End Try


    End Function
End Class

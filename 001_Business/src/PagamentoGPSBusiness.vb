' Reads GPS payment revenue codes and their descriptions from the PagamentoGPS table in the
' FolhaAuxiliar database, and shows a message box on any query error.
Imports System.Data.SqlClient
Imports Dapper

Public Class PagamentoGPSBusiness
    Inherits Connection

    Public Function List() As List(Of PagamentoGPS)
        Try
            Dim Resultado As List(Of PagamentoGPS)

            ' Only the revenue codes named in the WHERE clause are returned. CodigoReceita is
            ' aliased to Codigo to fill the model, and with no ORDER BY the row order is not
            ' fixed.
            Resultado = banco.Query(Of PagamentoGPS)("SELECT CodigoReceita AS Codigo, Descricao FROM [FolhaAuxiliar].[dbo].PagamentoGPS WHERE CodigoReceita = 1600 OR CodigoReceita = 1651 OR CodigoReceita = 1708 OR CodigoReceita = 2003 OR CodigoReceita = 2100 OR CodigoReceita = 2119 OR CodigoReceita = 2127 OR CodigoReceita = 2208 OR CodigoReceita = 2216 OR CodigoReceita = 2305 OR CodigoReceita = 2321 OR CodigoReceita = 2402 OR CodigoReceita = 2429 OR CodigoReceita = 2437 OR CodigoReceita = 2445 OR CodigoReceita = 2500 OR CodigoReceita = 2607 OR CodigoReceita = 2704 OR CodigoReceita = 2801 OR CodigoReceita = 2852 OR CodigoReceita = 2909 OR CodigoReceita = 2950").ToList

            Return Resultado
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' With no declared return type, the function returns Object: the description string, Nothing
    ''' for an unknown code, or Nothing after the error message.
    ''' </summary>
    Public Function GetNome(codigo As String)
        Try
            Dim Resultado As String

            Resultado = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].PagamentoGPS WHERE CodigoReceita = @Codigo", New With {.Codigo = codigo}).FirstOrDefault

            Return Resultado
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class

' Reads code and description pairs from a lookup table in the FolhaAuxiliar database through the
' banco connection, with Dapper mapping each row. Both methods show a message box and return
' Nothing when the query throws, so callers must handle a Nothing result.
Imports Dapper
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.CallType

Public Class SituacaoGeradoraAcidenteBusiness
    Inherits Connection

    Public Function ListPesquisaForm() As List(Of SituacaoGeradoraAcidente)
        Try
            Dim resultado = banco.Query(Of SituacaoGeradoraAcidente)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela16").ToList
            Return resultado
        Catch erro As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetDescricao(ByVal codigo As String) As String
        Try
            ' FirstOrDefault gives Nothing when no row has this code, the same value returned on
            ' error.
            Dim consulta = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela16 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault

            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar Item!", vbCritical)
            Return Nothing
        End Try
    End Function
End Class

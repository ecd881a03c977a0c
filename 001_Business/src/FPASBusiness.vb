' Reads code and description pairs from Tabela04 through Dapper on the inherited banco connection,
' either listing every row or looking up one description by code; a failure shows a message box
' and returns Nothing.
Imports Dapper

Public Class FPASBusiness
    Inherits Connection

    Public Function List() As List(Of FPAS)
        Try
            Return banco.Query(Of FPAS)("SELECT CodigoFPAS, Descricao FROM [FolhaAuxiliar].[dbo].Tabela04").ToList()
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(ByVal codigo As String)
        Try
            Return banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela04 WHERE CodigoFPAS = @Codigo", New With {.Codigo = codigo}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class

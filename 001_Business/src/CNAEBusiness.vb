' Reads the CNAE code table from the FolhaAuxiliar database through the inherited banco
' connection, either as the full list sorted by code or as one description by code. Errors show a
' critical message box and return Nothing.
Imports Model
Imports Dapper
Public Class CNAEBusiness
     Inherits Connection

    Public Function List() As List(Of CNAE)
        Try
            Const sql As String = "SELECT CodigoCNAE, DescricaoCNAE FROM [FolhaAuxiliar].[dbo].CNAE ORDER BY CodigoCNAE"
            Return banco.Query(Of CNAE)(sql).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar!", 16)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object: the description, or Nothing when no
    ''' row has that code.
    ''' </summary>
    Public Function GetNome(codigo As String)
        Try
            Const sql As String = "SELECT DescricaoCNAE FROM [FolhaAuxiliar].[dbo].CNAE WHERE CodigoCNAE = @Codigo"
            Return banco.Query(Of String)(sql, New With {.Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", 16)
            Return Nothing
        End Try
    End Function
End Class

' Reads Codigo and Descricao pairs from Tabela20 in the FolhaAuxiliar database, either as a full
' list or as one description looked up by code.
Imports Connections
Imports Model
Imports Dapper
Imports System.Data.SqlClient
Public Class TipoLogradouroBusiness
    Inherits Connection
    Public Function List() As List(Of TipoLogradouro)
        Try
            Dim lista = banco.Query(Of TipoLogradouro)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela20").ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object. The result is Nothing when the code is
    ''' unknown, and also when the query fails after the error message is shown.
    ''' </summary>
    Public Function GetNome(codigo As String)
        Try
            Dim Nome = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela20 WHERE Codigo = @Codigo", New With {codigo}).FirstOrDefault
            Return Nome
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function

End Class

' Reads Codigo, Descricao and Tipo from the TipoVerba table in the FolhaAuxiliar database,
' filtered by Tipo, either as an ordered list or as one description.
Imports Connections
Imports Model
Imports Dapper
Imports System.Data.SqlClient
Public Class TipoVerbaBusiness
    Inherits Connection
    ''' <summary>
    ''' Returns the entries of one Tipo ordered by Codigo. The list is empty when that tipo has no
    ''' entries, and Nothing after the message on error.
    ''' </summary>
    Public Function List(tipo As String) As List(Of TipoVerba)
        Try
            Dim lista = banco.Query(Of TipoVerba)("SELECT Codigo, Descricao, Tipo FROM [FolhaAuxiliar].[dbo].TipoVerba WHERE Tipo = @tipo ORDER BY Codigo", New With {tipo}).ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Both code and tipo must match. Returns Object, which is Nothing when no row matches or when
    ''' the query fails.
    ''' </summary>
    Public Function GetNome(codigo As String, tipo As String)
        Try
            Dim Nome = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].TipoVerba WHERE Codigo = @Codigo and Tipo = @tipo", New With {codigo, tipo}).FirstOrDefault
            Return Nome
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function

End Class

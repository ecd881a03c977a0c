' Reads entries of a lookup table in the FolhaAuxiliar database. One method returns the full list,
' and two look up a single entry by code or by ID. Failures show a message box and return Nothing.
Imports Dapper
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.CallType

Public Class Tabela23Business
    Inherits Connection
    Public Function List() As List(Of Tabela23)
        Try
            Dim resultado = banco.Query(Of Tabela23)("SELECT ID, Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela23").ToList
            Return resultado
        Catch erro As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' With no declared return type the function returns Object. The untyped Dapper query yields a
    ''' dynamic row with ID and Descricao, or Nothing when no code matches, so callers read its
    ''' members late-bound.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String)
        Try
            Dim consulta = banco.Query("SELECT ID, Descricao FROM [FolhaAuxiliar].[dbo].Tabela23 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault

            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the same kind of dynamic row, with Codigo added, looked up by ID. The ID arrives as
    ''' a string and is bound as a string parameter.
    ''' </summary>
    Public Function GetID(ByVal ID As String)
        Try
            Dim consulta = banco.Query("SELECT ID, Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela23 WHERE ID = @ID", New With {.ID = ID}).FirstOrDefault

            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function
End Class

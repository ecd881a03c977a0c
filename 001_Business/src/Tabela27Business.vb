' Lists the code and description entries of a lookup table in the FolhaAuxiliar database and finds
' one description by code, showing a message box and returning Nothing on failure.
Imports Dapper
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.CallType

Public Class Tabela27Business
    Inherits Connection
    Public Function List() As List(Of Tabela27)
        Try
            Dim resultado = banco.Query(Of Tabela27)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela27").ToList
            Return resultado
        Catch erro As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' No return type is declared, so the String description comes back as Object, or Nothing when
    ''' the code is absent.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String)
        Try
            Dim consulta = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela27 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault

            Return consulta
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function
End Class

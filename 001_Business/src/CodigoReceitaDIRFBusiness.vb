' Reads DIRF revenue codes from the FolhaAuxiliar database for lists and description lookups.
' Failures are reported in a message box and return Nothing.
Imports Dapper
Imports Model
Public Class CodigoReceitaDIRFBusiness
    Inherits Connection

    ''' <summary>
    ''' Only rows with Tipo 1 or 3 are listed, sorted by Codigo. GetNome has no such filter, so it
    ''' also finds descriptions for codes this list never shows.
    ''' </summary>
    Public Function List() As List(Of CodigoReceitaDIRF)
        Try
            Const sql As String = "SELECT Codigo, Descricao, Obs, DescricaoTipo FROM [FolhaAuxiliar].[dbo].CodigoReceitaDIRF WHERE Tipo = 1 OR TIPO = 3 ORDER BY Codigo"
            Return banco.Query(Of CodigoReceitaDIRF)(sql).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Returns Object because no type is declared, holding Nothing when the code has no row.
    ''' </summary>
    Public Function GetNome(codigo As String)
        Try
            Const sql As String = "SELECT Descricao FROM [FolhaAuxiliar].[dbo].CodigoReceitaDIRF WHERE Codigo = @Codigo"
            Return banco.Query(Of String)(sql, New With {.Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", 16)
            Return Nothing
        End Try
    End Function
End Class

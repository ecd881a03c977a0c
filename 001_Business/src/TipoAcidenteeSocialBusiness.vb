Imports Dapper

''' <summary>
''' Reads the Codigo and Descricao lookup from Tabela24 in the FolhaAuxiliar database, named in full
''' so it resolves from whichever database banco opens. Neither query filters by company or firm.
''' </summary>
Public Class TipoAcidenteeSocialBusiness
    Inherits Connection

    Public Function ListPesquisaForm() As List(Of TipoAcidenteeSocial)
        Try
            Dim values As List(Of TipoAcidenteeSocial) = banco.Query(Of TipoAcidenteeSocial)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela24").ToList()
            Return values
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gives Nothing both for an unknown code and after an error.
    ''' </summary>
    Public Function GetDescricao(ByVal codigo As String) As String
        Try
            Dim _descricao As String = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela24 WHERE Codigo = @Codigo", New With {
                       Key .Codigo = codigo}).FirstOrDefault()
            Return _descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar Item!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class

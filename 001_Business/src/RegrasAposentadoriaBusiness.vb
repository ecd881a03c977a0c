Imports Dapper
''' <summary>
''' Reads the retirement-rule table in FolhaAuxiliar, either as a full list of code and description
''' pairs or as one description looked up by code.
''' </summary>
Public Class RegrasAposentadoriaBusiness
  Inherits Connection

  'LIST
  Public Function List() As List(Of RegrasAposentadoria)
    Try

      ' Id is aliased to Codigo so Dapper fills that property, and ORDER BY can refer to the
      ' alias.
      Dim objlist = banco.Query(Of RegrasAposentadoria)("SELECT Id AS Codigo" +
                                                        ", Descricao" +
                                                        " FROM [FolhaAuxiliar].[dbo].RegrasAposentadoria" +
                                                        " ORDER BY Codigo", buffered:=True).ToList()

      Return objlist
    Catch ex As Exception
      MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
      Return Nothing
    End Try
  End Function
  'FIM DO LIST

  'GET
  Public Function GetDescricao(codigo As String)
    Try
      ' FirstOrDefault gives Nothing when no rule has that Id. With no declared return type, the
      ' function returns Object.
      Dim descricao = banco.Query(Of String)("SELECT Descricao" +
                                             " FROM [FolhaAuxiliar].[dbo].RegrasAposentadoria" +
                                             " WHERE Id = @Codigo", New With {.Codigo = codigo}, buffered:=True).FirstOrDefault()
      Return descricao
    Catch ex As Exception
      MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
      Return Nothing
    End Try
  End Function
  'FIM DO GETDESCRICAO


End Class

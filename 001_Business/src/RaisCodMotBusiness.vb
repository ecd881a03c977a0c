Imports System.Data.SqlClient
Imports Dapper
Public Class RaisCodMotBusiness
    Inherits Connection

    ''' <summary>
    ''' Montar uma list com registros da Rais Cod Mot
    ''' </summary>
    ''' <returns>Lista de Registros Rais Cod Mot</returns>
    Public Function List() As List(Of RaisCodMot)
        Try
            ' Reads through bancoAuxiliar with no company or firm filter. On failure it shows the
            ' error and returns an empty list.
            Return bancoAuxiliar.Query(Of RaisCodMot)("SELECT CODIGO, DESCRICAO FROM RAISCODMOT ").ToList()
        Catch ex As Exception
            MsgBox("Erro ao carregar Lista!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return New List(Of RaisCodMot)
        End Try
    End Function

    ''' <summary>
    ''' Pegar a descrição do arquivo RAISCODMOT de acordo com o código
    ''' </summary>
    ''' <returns>string</returns>
    Public Function GetSingle(ByVal codigo As String) As String
        Try
            ' FirstOrDefault gives Nothing when no row has this code; the empty string comes back
            ' only when the query fails.
            Return bancoAuxiliar.Query(Of String)("SELECT DESCRICAO FROM RAISCODMOT where codigo = @codigo", New With {.codigo = codigo}).FirstOrDefault
        Catch
            Return ""
        End Try
    End Function

End Class

' Reads the dismissal-reason table DEMISSAO, either as a full list ordered by code or as the
' description of a single code. Each method shows a message box on error and returns Nothing.
Imports Dapper

Public Class DemissaoBusiness
    Inherits Connection

    Public Function List() As List(Of Demissao)

        Try
            Dim query As String = "SELECT " &
                                    "CODIGO, DESCRICAO " &
                                  "FROM DEMISSAO " &
                                  "ORDER BY CODIGO"

            Dim demissao As List(Of Demissao) = banco.Query(Of Demissao)(query).ToList()

            Return demissao
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' The function has no declared return type, so it returns Object. The result is the
    ''' description String, or Nothing when the code does not exist or the query fails.
    ''' </summary>
    Public Function GetDescricao(ByVal codigo As String)
        Try

            Dim query As String = "SELECT " &
                                    "DESCRICAO " &
                                  "FROM DEMISSAO " &
                                  "WHERE CODIGO = @Codigo " &
                                  "ORDER BY CODIGO"


            Dim Descricao As String = banco.Query(Of String)(query, New With {codigo}).FirstOrDefault


            Return Descricao
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try

    End Function

End Class

' Reads occurrence codes and descriptions from the OCORRENCIA table through the inherited banco
' connection. The lookups return the full list sorted by code, the rows for one fixed code, a
' description by code, or a count by code.
Imports Business.Connection
Imports Dapper

Public Class OcorrenciaBusiness
    Inherits Connection

    Public Function List() As List(Of Ocorrencia)
        Try

            ' This returns only the rows whose code is the literal '05', not the whole table.
            Dim ocorrencia As List(Of Ocorrencia) = banco.Query(Of Ocorrencia)("SELECT Codigo, Descricao FROM OCORRENCIA where Codigo = '05'").ToList
            Return ocorrencia

        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function OcorrenciaList() As List(Of Ocorrencia)
        Try

            Dim listOcorrencias As List(Of Ocorrencia) = banco.Query(Of Ocorrencia)("SELECT CODIGO, DESCRICAO FROM OCORRENCIA ORDER BY CODIGO").ToList
            Return listOcorrencias

        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The function is declared without a return type, so the description comes back as Object. An
    ''' unknown code gives Nothing.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String)

        Try

            Dim SingleOcorrencia As String = banco.Query(Of String)("SELECT Descricao FROM OCORRENCIA WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault

            Return SingleOcorrencia
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function

    Public Function CountOcorrencia(ByVal codigo As String)

        Try

            ' A query error returns 0, the same as a code with no rows, so callers cannot tell the
            ' two cases apart.
            Dim Incidencias As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM OCORRENCIA WHERE CODIGO = @Codigo", New With {.Codigo = codigo}).SingleOrDefault

            Return Incidencias
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Class

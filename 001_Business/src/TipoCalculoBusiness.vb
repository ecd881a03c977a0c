' Loads TipoCalculo rows through Dapper, filtering the list by the calling screen name and by
' Movimento, and looks up a single description by ID. Errors return Nothing from List and an empty
' string from GetDescricao.
Imports Dapper

Public Class TipoCalculoBusiness
    Inherits Connection

    Public Function List(Optional gbtela As String = "") As List(Of TipoCalculo)
        Try

            Dim Condicao As String = ""
            Dim Sql As String = ""

            If gbtela = "CalculoRescisaoForm" Then
                ' Converting ID to text keeps the IDs whose first digit is 3, for example 30 and
                ' 31 but not 13.
                Condicao = " SUBSTRING(CONVERT(VARCHAR,ID),1,1) = '3'"
            Else

                ' When Movimento is 99, only IDs 10, 20 and 21 are listed. Otherwise IDs 10, 30
                ' and 31 are left out.
                If Movimento = 99 Then
                    Condicao = " (ID = 10 or Id = 20 or Id = 21)"
                Else
                    Condicao = " ID <> 10 and ID <> 30 and ID <> 31"
                End If

            End If

            Sql = "Select * from TipoCalculo where " & Condicao & ""

            Sql = Sql & " order by ID"

            Dim TipoCalculo As List(Of TipoCalculo) = banco.Query(Of TipoCalculo)(" " & Sql & " ").ToList
            Return TipoCalculo
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetDescricao(Id As String, Sql As String) As String

        Try
            ' The Sql text is appended after the ID filter as extra conditions. SingleOrDefault
            ' gives Nothing when no row matches and throws when several match, which the catch
            ' turns into "".
            Dim result As String = banco.Query(Of String)("SELECT Descricao FROM TipoCalculo WHERE ID = @Id " & Sql & "", New With {.Id = Id}).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", MsgBoxStyle.Critical, "GetNome")
            Return ""
        End Try

    End Function
End Class

' Reads the code and description table Tabela18 through the separate bancoAuxiliar connection
' inherited from Connection, either as a full list or as one description per code.
Imports Dapper
Imports Model
Public Class ESocialCodMotBusiness
    Inherits Connection


    Public Function List() As List(Of ESocialCodMot)
        Try
            Dim query As String
            query = ("SELECT CODIGO, DESCRICAO FROM Tabela18 ")

            Dim Lista = bancoAuxiliar.Query(Of ESocialCodMot)(query).ToList()

            Return Lista

        Catch ex As Exception

            MsgBox("Erro ao carregar Lista!" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' An empty list instead of Nothing lets callers bind or loop without a null check, and
            ' ex.Message is shown with the error.
            Return New List(Of ESocialCodMot)
        End Try

    End Function
    Public Function GetSingle(codigo As String) As String
        Try

            Dim query As String
            query = ("SELECT DESCRICAO FROM Tabela18 where codigo = @codigo")

            Dim eve As New With {.Codigo = codigo}

            Dim List = bancoAuxiliar.Query(Of String)(query, eve).FirstOrDefault()
            Return List


        Catch ex As Exception
            ' Errors give an empty string, while a code with no row gives Nothing from
            ' FirstOrDefault.
            Return ""
        End Try
    End Function


End Class

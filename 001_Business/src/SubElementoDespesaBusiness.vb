''' <summary>
''' Reads the PlanoAD rows for the year held in [Shared].Ano, through the banco connection inherited
''' from Connection. List maps each row onto SubElementoDespesa, ordered by Codigo. GetNome returns
''' the NomeCodigo of the first row in that year with the given code, or Nothing when none matches.
''' On a query error, either method shows a message box and returns Nothing, so callers must handle
''' Nothing.
''' </summary>
Public Class SubElementoDespesaBusiness
    Inherits Connection

    Public Function List() As List(Of SubElementoDespesa)
        Try
            Dim l = banco.Query(Of SubElementoDespesa)("SELECT Ano, Codigo, NomeCodigo, Natureza, Tipo, Sistema, Conta, Funcao FROM PlanoAD WHERE Ano = @Ano ORDER BY Codigo", New With {.Ano = [Shared].Ano}).ToList
            Return l
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNome(codigo As String)
        Try
            Dim l = banco.Query(Of String)("SELECT NomeCodigo FROM PlanoAD WHERE Ano = " & [Shared].Ano & " AND Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return l
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class

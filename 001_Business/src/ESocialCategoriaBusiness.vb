' Reads category codes and descriptions from Tabela1 in the FolhaAuxiliar database, as the full
' list, as a fixed subset of codes or as one description.
Imports Dapper
Imports Model
Public Class ESocialCategoriaBusiness
     Inherits Connection

    ''' <summary>
    ''' List and ListeSocial query through bancoAuxiliar, while GetDescricao uses banco. Both reach
    ''' the table by its full three-part name.
    ''' </summary>
    Public Function List() As List(Of ESocialCategoria)
        Try
            Const sql As String = "SELECT CODIGO, DESCRICAO FROM [FolhaAuxiliar].[dbo].Tabela1 "
            Return bancoAuxiliar.Query(Of ESocialCategoria)(sql).ToList
        Catch ex As Exception
            ' The message includes ex.Message so the database error text reaches the user.
            MsgBox("Erro ao carregar Lista!" & vbCrLf & ex.Message, 16)
            Return Nothing
        End Try
    End Function

    Public Function ListeSocial() As List(Of ESocialCategoria)
        Try
            ' Returns only the rows whose codigo appears in the literal IN list. Changing the
            ' offered categories means editing that list, and listed codes that are absent from
            ' Tabela1 are simply not returned.
            Const sql As String = "SELECT CODIGO, DESCRICAO FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE codigo IN ( 201, 202, 304, 305, 308, 311, 313, 401, 410, 501, 701, 711, 712, 721, 722, 723, 731, 734, 738, 741, 751, 761, 771, 781, 901, 902, 903, 904 )"
            Return bancoAuxiliar.Query(Of ESocialCategoria)(sql).ToList
        Catch ex As Exception
            MsgBox("Erro ao carregar Lista!" & vbCrLf & ex.Message, 16)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing when the code has no row, and also when the query throws, after the message
    ''' box.
    ''' </summary>
    Public Function GetDescricao(codigo As String) As String
        Try
            Const sql As String = "SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela1 WHERE Codigo = @Codigo"
            Return banco.Query(Of String)(sql, New With {.Codigo = codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar Item!", 16)
            Return Nothing
        End Try
    End Function

End Class

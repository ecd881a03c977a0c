' Reads the CategoriaProfissional lookup table with Dapper, listing the entries of one
' TipoCategoria in code order or fetching one description; errors show a message box and return
' Nothing.
Imports System.Linq
Imports Dapper
Public Class CategoriaProfissionalBusiness
    Inherits Connection

    Function List(TipoCategoria As String) As List(Of CategoriaProfissional)
        Try
            Dim lista As List(Of CategoriaProfissional) = banco.Query(Of CategoriaProfissional)("SELECT Codigo, Descricao, TipoCategoria FROM CategoriaProfissional where TipoCategoria = @TipoCategoria " &
                                                                                             "ORDER BY Codigo", New With {Key .TipoCategoria = TipoCategoria}).ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the Descricao for a code, or Nothing when no row matches. The match ignores
    ''' TipoCategoria, so if a code repeats across types, the first row found is used.
    ''' </summary>
    Function GetDescricao(codigo As String)
        Try
            Dim obj As String = banco.Query(Of String)("SELECT Descricao FROM CategoriaProfissional " &
                                                                 "WHERE codigo = @Codigo", New With {Key .Codigo = codigo}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function

End Class

' Reads the CATEGORIA lookup table with Dapper over the inherited banco connection; nothing here
' is filtered by company or firm. Each method shows a message box on error and returns Nothing.
Imports System.Linq
Imports Dapper

Public Class CategoriaBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns only the categories with codes 2, 13 and 15, in code order, while CategoriaList
    ''' returns all rows in no set order.
    ''' </summary>
    Function List() As List(Of Categoria)
        Try
            Dim lista As List(Of Categoria) = banco.Query(Of Categoria)("SELECT Codigo, Descricao FROM CATEGORIA where codigo = 2 or codigo = 13 or codigo = 15 order by codigo").ToList
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Function CategoriaList() As List(Of Categoria)
        Try
            Dim list As List(Of Categoria) = banco.Query(Of Categoria)("SELECT Codigo, Descricao FROM CATEGORIA").ToList
            Return list
        Catch ex As Exception
            MsgBox("Erro ao Listar o registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the description for a code, or Nothing when the code is unknown.
    ''' </summary>
    Function GetNome(codigo As String)
        Try
            Dim obj As String = banco.Query(Of String)("SELECT Descricao FROM CATEGORIA " &
                                                                 "WHERE Codigo = @Codigo", New With {Key .Codigo = codigo}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function

    Function VerificaCategoria()
        Try
            ' Counts the table's rows, giving 0 for an empty table.
            Dim obj As Integer = banco.Query(Of Integer)("Select count(*) from categoria").FirstOrDefault

            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", vbCritical)
            Return Nothing
        End Try
    End Function

End Class

' Manages the items blocked for a given function (CodFuncao) in ItemBloqueadoFuncao, limited to
' the company, firm, year and month in [Shared]. List and GetItemBloqueado read the blocked items
' of one function, with the second also building a display label. Insert and Delete add or remove
' one item, and VerificaItem counts a function/item pair. The read methods show a message box and
' return Nothing on error, and the write methods return False.
Imports Dapper

Public Class ItemBloqueadoFuncaoBusiness
    Inherits Connection
    ''' <summary>
    ''' CodFuncao is mapped by its own column name to the object. On error a message box is shown and
    ''' Nothing is returned, so callers must check for Nothing.
    ''' </summary>
    Public Function List(codigoFuncao As Integer) As List(Of ItemBloqueadoFuncao)

        Try

            Return banco.Query(Of ItemBloqueadoFuncao)("Select CodFuncao, Item from ItemBloqueadoFuncao where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and CodFuncao = @Funcao", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .Funcao = codigoFuncao})

        Catch ex As Exception
            MsgBox("Erro ao listar itens bloqueados na função!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try

    End Function

    Public Function GetItemBloqueado(codigo As Integer) As List(Of ItemBloqueadoFuncao)

        Try
            ' ItemDescricao is built in SQL as the item number, " - ", then the description, e.g.
            ' Item 12 with DescricaoItem "Parafuso" gives "12 - Parafuso".
            Return banco.Query(Of ItemBloqueadoFuncao)("SELECT CodFuncao, Item, DescricaoItem, CONVERT (VARCHAR(10), Item) + ' - ' + DescricaoItem AS ItemDescricao FROM ItemBloqueadoFuncao WHERE CODEMP = @Empresa AND CodFirma = @Firma AND ANO = @Ano AND MES = @Mes AND CodFuncao = @Codigo ORDER BY CodFuncao", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .codigo = codigo}).ToList
        Catch ex As Exception
            MsgBox("Erro ao Listar os Item Bloqueado Função", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function Insert(item As ItemBloqueadoFuncao) As Boolean

        Try
            ' Nothing here checks for an existing row; VerificaItem counts the same function/item
            ' key.
            banco.Execute("INSERT INTO ItemBloqueadoFuncao ( CodEmp, CodFirma, Ano, Mes, CodFuncao, Item, DescricaoItem ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @CodFuncao, @Item, @DescricaoItem)", item)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Delete(item As ItemBloqueadoFuncao) As Boolean
        Try

            ' The row is found by CodFuncao and Item taken from the passed object; its
            ' DescricaoItem is not used.
            banco.Execute("DELETE FROM ItemBloqueadoFuncao WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CodFuncao = @CodFuncao AND Item = @Item", item)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaItem(Codigo As Integer, Item As Integer) As Integer

        Try
            Return banco.Query(Of Integer)("SELECT COUNT (*) FROM ItemBloqueadoFuncao WHERE CODEMP = @Empresa AND CodFirma = @Firma AND ANO = @Ano AND Mes = @Mes AND CodFuncao = @Codigo AND Item = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = Codigo, .item = Item}).SingleOrDefault
        Catch ex As Exception
            ' -1 marks a failed query, so callers can tell it apart from a count of 0.
            Return -1
        End Try

    End Function

End Class

' Stores the items selected on a form in TbSelecaoItem. Rows are keyed by the [Shared] company,
' firm, year, month and movement, and by the form name gbtela. List fetches that key, Delete
' clears it entirely and Insert writes one item per call with machine, user and timestamp. All
' database access goes through banco from the Connection base class. Every method swallows
' exceptions after a critical message box.
Imports System.Collections.Generic
Imports Dapper

Public Class SelecaoItemBusiness
    Inherits Connection
    Public Function List(gbtela As String) As List(Of SelecaoItem)
        Try
            ' The item column has no alias and reaches the object only through Dapper's
            ' case-insensitive name match to a property named item. Results are buffered and
            ' copied into a list.
            Dim basero = banco.Query(Of SelecaoItem)("SELECT Codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, item FROM TbSelecaoItem where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}, Nothing, True).ToList
            Return basero
        Catch ex As Exception
            MsgBox("Erro ao listar seleção do Iten!", MsgBoxStyle.Critical, "List")
            ' Callers must treat Nothing as an error; no rows yields an empty list.
            Return Nothing
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try
            Dim basero = banco.Execute("Delete FROM TbSelecaoItem where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})
            ' Success here means only that no exception was raised, not that any row was removed.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção do Item!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

    Public Function Insert(item As Item, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format; HH is 24-hour.
            Dim D As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' item.Codigo goes to the item column. The other values repeat the scope keys List and
            ' Delete filter on, so the new row appears in the next List call for the same gbtela.
            Dim basero = banco.Execute("Insert into TbSelecaoItem (codemp,codfirma,ano,mes,movto,formulario,item,maquina,usuario,datahora) values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @CodigoItem,  @Maquina, @Usuario, @DataHora)",
                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela, .CodigoItem = item.Codigo, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = D})

            ' Returns False when Execute reports zero rows, even without an exception.
            Return basero <> 0
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do Item!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

End Class

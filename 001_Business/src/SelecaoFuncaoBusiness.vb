' Keeps the job functions picked on a form in TbSelecaoFuncao. Rows are keyed by the [Shared]
' company, firm, year, month and movement, plus the form name in gbtela. List returns the rows of
' that key, Delete removes every one of them, and Insert appends one row per call with the machine
' name, user and a timestamp. Errors never propagate: each method shows a critical message box and
' returns Nothing or False.
Imports System.Collections.Generic
Imports Dapper

Public Class SelecaoFuncaoBusiness
    Inherits Connection

    Public Function List(gbtela As String) As List(Of SelecaoFuncao)
        Try
            ' The Funcao column is aliased as Codigo, so the code lands in SelecaoFuncao.Codigo.
            ' The other aliases match the scope properties. With buffered True the full result is
            ' read before ToList.
            Dim basero = banco.Query(Of SelecaoFuncao)("Select Codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, Funcao as Codigo FROM TbSelecaoFuncao where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}, Nothing, True).ToList

            Return basero

        Catch ex As Exception
            MsgBox("Erro ao listar Função dos funcionários!", MsgBoxStyle.Critical, "List")
            ' Nothing signals a failure; an unmatched scope instead returns an empty list.
            Return Nothing
        End Try
    End Function

    Public Function Insert(funcao As Funcao, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format.
            Dim D As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' funcao.Codigo is sent as the Codigo parameter and written to the Funcao column. The
            ' row carries the same scope keys that List and Delete filter by.
            Dim basero = banco.Execute("Insert Into TbSelecaoFuncao (codemp, codfirma, ano, mes, movto, formulario, Funcao, maquina, usuario, datahora) values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @Codigo, @Maquina, @Usuario, @DataHora)",
                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela, .codigo = funcao.Codigo, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = D})


            ' Zero affected rows counts as failure, the same as an exception.
            Return basero <> 0
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção da Função!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try

            Dim basero = banco.Execute("Delete FROM TbSelecaoFuncao where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})

            ' Deleting from an already empty scope still returns True, since the affected count is
            ' ignored.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção da Função!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

End Class

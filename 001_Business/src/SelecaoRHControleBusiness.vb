' Holds the RHControle values selected on a form, in TbSelecaoRHControle. Rows are scoped by the
' company, firm, year, month and movement in [Shared] and by the gbtela form name. These [Shared]
' values are read at call time, so changing them between calls changes which rows are listed,
' cleared or inserted. List, Delete and Insert follow the same pattern as the other selection
' tables, and failures are shown in a message box, not thrown.
Imports System.Collections.Generic
Imports Dapper

Public Class SelecaoRHControleBusiness
    Inherits Connection

    Public Function List(gbtela As String) As List(Of SelecaoRHControle)
        Try
            ' RHControle is selected without an alias and maps to the property of that name.
            ' Buffered True reads all rows before ToList returns.
            Dim basero = banco.Query(Of SelecaoRHControle)("Select Codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, RHControle FROM TbSelecaoRHControle where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}, Nothing, True).ToList

            Return basero

        Catch ex As Exception
            MsgBox("Erro ao listar RHControle dos funcionários!", MsgBoxStyle.Critical, "List")
            ' Nothing here means an exception; an empty scope returns an empty list.
            Return Nothing
        End Try
    End Function

    Public Function Insert(rhControle As RHControle, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format. HH is 24-hour.
            Dim D As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' rhControle.Codigo is written to the RHControle column. Machine, user and the
            ' formatted time record who added the row.
            Dim basero = banco.Execute("Insert Into TbSelecaoRHControle (codemp,codfirma,ano,mes,movto,formulario,RHControle,maquina,usuario,datahora) values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @CodigoRHControle, @Maquina, @Usuario, @DataHora)",
                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela, .CodigoRHControle = rhControle.Codigo, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = D})

            ' False covers both a caught exception and an insert that affected zero rows.
            Return basero <> 0
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do RHControle!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try
            Dim basero = banco.Execute("Delete FROM TbSelecaoRHControle where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})
            ' True comes back whether or not any rows existed for the scope.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção do RHControle!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

End Class

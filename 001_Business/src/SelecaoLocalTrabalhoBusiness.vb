' Tracks the work locations chosen on a form, in TbSelecaoLocalTrabalho, under the [Shared]
' company, firm, year, month and movement and the gbtela form name. List reads back what Insert
' wrote for that key, and Delete removes it all at once. Each insert also records the machine
' name, the [Shared] user and the local time. Any exception becomes a critical message box and a
' Nothing or False result.
Imports System.Collections.Generic
Imports Dapper

Public Class SelecaoLocalTrabalhoBusiness
    Inherits Connection

    Public Function List(gbtela As String) As List(Of SelecaoLocalTrabalho)
        Try
            ' The LocalTrabalho column keeps its own name, so Dapper fills the
            ' SelecaoLocalTrabalho property of that name. The scope columns are aliased to
            ' Empresa, Firma and Movimento.
            Dim basero = banco.Query(Of SelecaoLocalTrabalho)("Select Codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, LocalTrabalho FROM TbSelecaoLocalTrabalho where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}, Nothing, True).ToList

            Return basero

        Catch ex As Exception
            MsgBox("Erro ao listar LocalTrabalho dos funcionários!", MsgBoxStyle.Critical, "List")
            ' Distinct from an empty list, Nothing means the query threw.
            Return Nothing
        End Try
    End Function

    Public Function Insert(localTrabalho As LocalTrabalho, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format.
            Dim D As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' localTrabalho.Codigo is stored in the LocalTrabalho column, next to the scope keys
            ' and the audit fields.
            Dim basero = banco.Execute("Insert Into TbSelecaoLocalTrabalho (codemp,codfirma,ano,mes,movto,formulario,LocalTrabalho,maquina,usuario,datahora) values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @CodigoLocalTrabalho, @Maquina, @Usuario, @DataHora)",
                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela, .CodigoLocalTrabalho = localTrabalho.Codigo, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = D})

            ' A zero row count from Execute is returned as False.
            Return basero <> 0
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção do LocalTrabalho!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try
            Dim basero = banco.Execute("Delete FROM TbSelecaoLocalTrabalho where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})
            ' Reports True without checking basero, so an empty scope and a cleared scope look the
            ' same.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção do LocalTrabalho!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

End Class

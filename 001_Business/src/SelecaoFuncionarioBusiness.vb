' Records which employees were selected on a form, in tbselecaofuncionario. Each row is keyed by
' the [Shared] company, firm, year, month and movement and by gbtela, and stores the employee's
' code and digit. Two readers return the same rows but fill different properties: List sets Codigo
' and Chapa, while ListDependente sets Chapa only. Delete wipes the whole key and Insert adds one
' employee per call. Failures are reported in a critical message box and returned as Nothing or
' False.
Imports System.Collections.Generic
Imports Dapper

Public Class SelecaoFuncionarioBusiness
    Inherits Connection


    Public Function List(gbtela As String) As List(Of SelecaoFuncionario)
        Try
            ' The codigo column is read twice, as Codigo and as CHAPA, so both properties hold the
            ' same value. For example, a row with codigo 123 gives Codigo = 123 and Chapa = 123.
            ' Dapper matches CHAPA to Chapa regardless of case.
            Dim basero = banco.Query(Of SelecaoFuncionario)("select codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, Codigo, Codigo AS CHAPA, Digito from tbselecaofuncionario where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                     New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}, , True).ToList
            Return basero
        Catch ex As Exception
            MsgBox("Erro ao listar seleção de funcionários!", MsgBoxStyle.Critical, "List")
            ' A failed query gives Nothing; a key with no rows gives an empty list.
            Return Nothing
        End Try
    End Function

    Public Function ListDependente(gbtela As String) As List(Of SelecaoFuncionario)
        Try
            ' Only Chapa and Digito are filled from the employee columns, so Codigo on each
            ' returned object keeps its default value. Callers that read Codigo must use List
            ' instead.
            Dim basero = banco.Query(Of SelecaoFuncionario)("select codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, Codigo AS Chapa, Digito from tbselecaofuncionario where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                     New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}, , True).ToList
            Return basero
        Catch ex As Exception
            MsgBox("Erro ao listar seleção de funcionários!", MsgBoxStyle.Critical, "List")
            ' Shares List's error text, so the message box does not show which reader failed.
            Return Nothing
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try
            Dim basero = banco.Execute("delete from tbselecaofuncionario where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})

            ' True is returned even when the key had no rows to delete.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção de funcionários!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function


    Public Function Insert(funcionario As Funcionario, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format.
            Dim D As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' The SQL literal spans two lines, so a line break becomes part of the command text,
            ' which SQL treats as whitespace. The employee's Codigo and Digito are written
            ' together with the scope keys.
            Dim basero = banco.Execute("insert into tbselecaofuncionario (codemp,codfirma,ano,mes,movto,formulario,codigo,digito,maquina,usuario,datahora) 
                values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @CodigoFuncionario, @DigitoFuncionario, @Maquina, @Usuario, @DataHora)",
                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela, .CodigoFuncionario = funcionario.Codigo, .DigitoFuncionario = funcionario.Digito, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = D})
            ' Execute's row count must be non-zero for success, so an insert affecting no rows
            ' returns False.
            Return basero <> 0
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção dos funcionários!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

End Class

' Saves and reloads the specialties picked on a form, in TbSelecaoEspecialidade. Each row is
' scoped by the company, firm, year, month and movement values in [Shared], plus the form name
' passed as gbtela. List reads that scope back, Delete clears all of it, and Insert adds one row
' stamped with machine, user and time. All three run on the banco connection inherited from
' Connection. Any exception is caught and shown in a critical message box, and callers get only
' Nothing or False.
Imports System.Collections.Generic
Imports Dapper

Public Class SelecaoEspecialidadeBusiness
    Inherits Connection

    Public Function List(gbtela As String) As List(Of SelecaoEspecialidade)
        Try
            ' The aliases rename columns to the SelecaoEspecialidade property names Dapper maps
            ' by. Passing True buffers every row before ToList. A scope with no rows yields an
            ' empty list, not Nothing.
            Dim basero = banco.Query(Of SelecaoEspecialidade)("Select Codemp as Empresa, codfirma as Firma, Ano, Mes, movto as Movimento, Formulario, Especialidade FROM TbSelecaoEspecialidade where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela}, Nothing, True).ToList

            Return basero

        Catch ex As Exception
            MsgBox("Erro ao listar Especialidade dos funcionários!", MsgBoxStyle.Critical, "List")
            ' Nothing, as opposed to the empty list above, is how a caller tells a failed read
            ' from a scope with no selections.
            Return Nothing
        End Try
    End Function

    Public Function Insert(especialidade As Especialidade, gbtela As String) As Boolean
        Try
            ' ISO 8601 text, read the same under any date format. HH is 24-hour.
            Dim D As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' The stored code comes from especialidade.bpc, while the sibling selection classes
            ' use a Codigo property.
            Dim basero = banco.Execute("Insert Into TbSelecaoEspecialidade (codemp, codfirma, ano, mes, movto, formulario, Especialidade, maquina, usuario, datahora) values (@Empresa, @Firma, @Ano, @Mes, @Movimento, @Formulario, @CodigoEspecialidade, @Maquina, @Usuario, @DataHora)",
                       New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela, .CodigoEspecialidade = especialidade.bpc, .Maquina = Environment.MachineName, .Usuario = [Shared].Usuario, .DataHora = D})


            ' Execute returns the count of affected rows, so an insert that adds nothing also
            ' reports False.
            Return basero <> 0
        Catch ex As Exception
            MsgBox("Erro ao gravar seleção da Especialidade!", MsgBoxStyle.Critical, "Insert")
            Return False
        End Try
    End Function

    Public Function Delete(gbtela As String) As Boolean
        Try

            Dim basero = banco.Execute("Delete FROM TbSelecaoEspecialidade where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento and formulario = @Formulario",
                                New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento, .Formulario = gbtela})

            ' Returns True whenever no exception occurs, even if no row matched, because the count
            ' in basero is never checked.
            Return True
        Catch ex As Exception
            MsgBox("Erro ao deletar seleção da Especialidade!", MsgBoxStyle.Critical, "Delete")
            Return False
        End Try
    End Function

End Class

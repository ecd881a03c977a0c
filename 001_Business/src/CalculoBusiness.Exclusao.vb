' Removes payroll calculation rows for one employee, using the instance's current Empresa, Firma,
' Ano, Mes and Movimento as the shared filter for every statement. All work goes through the banco
' connection, with Dapper's Execute and Query. The afpai12, afpai16 and afpai20 methods each
' delete from a main table, while the matching _calcular methods delete from the working tables
' that gera_tab rebuilds as empty copies. No method throws to its caller: a failure is shown in a
' message box and turned into a False (or empty) result, so callers only see success or failure.
Imports Business.Helper
Imports Dapper
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class CalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' Clears one employee's calculation for the current company, branch, year, month and run.
    ''' Statements run one at a time with no transaction here, so an error leaves earlier deletes in
    ''' place. The error is only shown in a message box and callers then receive False. When every
    ''' statement succeeds, callers receive True.
    ''' </summary>
    Public Function DeletaCalculo(codigo As Integer, manterCalculoMes As Integer, IdMovimento As Integer) As Boolean
        Try

            ' Any value other than zero skips this whole block. For example, manterCalculoMes = 1
            ' runs only the AFPAI20 check and the three Bases deletes below, so the AFPAI12,
            ' TbRescisao and VALORES rows stay in place.
            If manterCalculoMes = 0 Then
                ' COUNT(*) always returns exactly one row, so SingleOrDefault yields the count,
                ' with 0 meaning nothing to delete.
                Dim Existe As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI12 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and movto = " & Movimento & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "").SingleOrDefault()

                If Existe > 0 Then
                    banco.Execute("DELETE FROM AFPAI12 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and movto = " & Movimento & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "")
                    ' The sick-leave and maternity rows are cleared only when AFPAI12 had rows for
                    ' this run; an employee with no AFPAI12 rows keeps them unless the AFPAI20
                    ' branch below removes them.
                    banco.Execute("DELETE FROM TbAuxilioDoenca WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & " and movto = " & Movimento & "")
                    banco.Execute("DELETE FROM TbSalarioMaternidade WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & "  and movto = " & Movimento & " AND CHAPA = " & codigo & "")
                End If

                ' This count and the delete that follows do not filter on movto, so they clear
                ' AFPAI20 rows from every run of the month for this employee.
                Existe = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "").SingleOrDefault()

                If Existe > 0 Then
                    banco.Execute("DELETE FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "")
                    ' These two deletes repeat the ones in the AFPAI12 branch. When that branch
                    ' already ran, they match no rows and have no effect.
                    banco.Execute("DELETE FROM TbAuxilioDoenca WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & " and movto = " & Movimento & "")
                    banco.Execute("DELETE FROM TbSalarioMaternidade WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and ANO = " & Ano & " AND MES = " & Mes & "  and movto = " & Movimento & " AND CHAPA = " & codigo & "")
                End If

                ' TbRescisao is also matched without movto, so all runs of the month are cleared
                ' for this employee.
                Existe = banco.Query(Of Integer)("SELECT COUNT(*) FROM TbRescisao WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "").SingleOrDefault()

                If Existe > 0 Then
                    banco.Execute("DELETE FROM TbRescisao WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "")
                End If

                Existe = banco.Query(Of Integer)("SELECT COUNT(*) FROM VALORES WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and movto = " & Movimento & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & " AND MOVTO = " & Movimento & "").SingleOrDefault()

                If Existe > 0 Then
                    banco.Execute("delete from VALORES where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " and movto = " & Movimento & " and ANO = " & Ano & " AND MES = " & Mes & " and CHAPA = " & codigo & " AND MOVTO = " & Movimento & "")
                End If

            End If

            ' This check runs whether or not manterCalculoMes is zero. When the block above
            ' already removed the AFPAI20 rows, the count here is 0 and no delete runs.
            Dim Existe20 As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "").SingleOrDefault()

            If Existe20 > 0 Then
                banco.Execute("DELETE FROM AFPAI20 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & "")
            End If

            ' The Bases tables are filtered by the IdMovimento argument rather than the instance's
            ' Movimento, so the caller must pass the id that matches the run being cleared.
            ' BasesItem and BasesItemIR are deleted before Bases.
            banco.Execute("Delete from BasesItem where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and IdMovimento = " & IdMovimento & " and chapa = " & codigo & "")
            banco.Execute("Delete from BasesItemIR where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and IdMovimento = " & IdMovimento & " and chapa = " & codigo & "")
            banco.Execute("Delete from Bases where codemp = " & Empresa & " and codfirma = " & Firma & " and ano = " & Ano & " and mes = " & Mes & " and IdMovimento = " & IdMovimento & " and chapa = " & codigo & "")

            Return True

        Catch ex As Exception
            ' No Return follows, so the function ends with its default Boolean value, False.
            MsgBox(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Removes one item of one employee from the monthly working table afpai12_calcular, with
    ''' parameterised values for all filters.
    ''' </summary>
    Public Function DeleteCalcular(funcionario As Funcionario, item As Item) As Boolean
        Try

            ' Dapper's Execute returns the number of affected rows. Both Funcionario.Codigo and
            ' Item.Codigo are read here, so neither argument may be Nothing.
            Dim deletado As Integer = banco.Execute("Delete from afpai12_calcular " +
                                                    "where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " +
                                                    "and chapa = @Funcionario and codvendes = @Item",
                                        New With {.Empresa = Empresa,
                                                  .Firma = Firma,
                                                  .Ano = Ano,
                                                  .Mes = Mes,
                                                  .Movimento = Movimento,
                                                  .Funcionario = funcionario.Codigo,
                                                   .Item = item.Codigo})

            ' Zero deleted rows gives False, the same result as an error, so a caller cannot tell
            ' "nothing to delete" from a failure by the return value alone.
            Return (If(deletado = 0, False, True))


        Catch erro As Exception
            ' The message names the employee and item but leaves out the exception text.
            MsgBox("Erro ao deletar calculo mensal para o funcionário: " + funcionario.Codigo.ToString + " - " + funcionario.Nome + ", item: " + item.Codigo.ToString + " - " + item.DescricaoDetalhada, MsgBoxStyle.Critical, "DeleteCalcular")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' This is the same as DeleteCalcular but works on the 13th-salary working table
    ''' afpai16_calcular.
    ''' </summary>
    Public Function DeleteCalcular13(funcionario As Funcionario, item As Item) As Boolean
        Try

            Dim deletado As Integer = banco.Execute("Delete from afpai16_calcular " +
                                                    "where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " +
                                                    "and chapa = @Funcionario and codvendes = @Item",
                                        New With {.Empresa = Empresa,
                                                  .Firma = Firma,
                                                  .Ano = Ano,
                                                  .Mes = Mes,
                                                  .Movimento = Movimento,
                                                  .Funcionario = funcionario.Codigo,
                                                   .Item = item.Codigo})

            Return (If(deletado = 0, False, True))

        Catch erro As Exception
            MsgBox("Erro ao deletar calculo 13º para o funcionário: " + funcionario.Codigo.ToString + " - " + funcionario.Nome + ", item: " + item.Codigo.ToString + " - " + item.DescricaoDetalhada, MsgBoxStyle.Critical, "DeleteCalcular13")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' This is the same as DeleteCalcular but works on the termination working table
    ''' afpai20_calcular.
    ''' </summary>
    Public Function DeleteCalcularRescisorio(funcionario As Funcionario, item As Item) As Boolean
        Try

            Dim deletado As Integer = banco.Execute("Delete from afpai20_calcular " +
                                                    "where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " +
                                                    "and chapa = @Funcionario and codvendes = @Item",
                                        New With {.Empresa = Empresa,
                                                  .Firma = Firma,
                                                  .Ano = Ano,
                                                  .Mes = Mes,
                                                  .Movimento = Movimento,
                                                  .Funcionario = funcionario.Codigo,
                                                   .Item = item.Codigo})

            Return (If(deletado = 0, False, True))

        Catch erro As Exception
            MsgBox("Erro ao deletar calculo rescisório para o funcionário: " + funcionario.Codigo.ToString + " - " + funcionario.Nome + ", item: " + item.Codigo.ToString + " - " + item.DescricaoDetalhada, MsgBoxStyle.Critical, "DeleteCalcularRescisorio")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes from the main monthly table afpai12. With no item, every item of the employee in
    ''' this run is removed. The sql text is appended right after the last condition, so it must
    ''' begin with a space and a connector, such as " and x = 1"; the default empty string adds
    ''' nothing.
    ''' </summary>
    Public Function Delete(funcionario As Funcionario, Optional item As Item = Nothing, Optional sql As String = "") As Boolean
        Try
            Dim deletado As Boolean

            ' When item is Nothing, the codvendes condition is left out. For example, an employee
            ' with three items in this run loses all three rows, and the result is True.
            If IsNothing(item) Then
                ' Comparing the row count with 0 turns it straight into the Boolean result.
                deletado = banco.Execute("Delete from afpai12 " +
                                         "where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " +
                                         "and chapa = @Funcionario" + sql,
                                         New With {.Empresa = Empresa,
                                                   .Firma = Firma,
                                                   .Ano = Ano,
                                                   .Mes = Mes,
                                                   .Movimento = Movimento,
                                                   .Funcionario = funcionario.Codigo}) <> 0
            Else
                ' This branch limits the delete to one codvendes value. Any sql text is added
                ' after that condition, so it narrows the match further.
                deletado = banco.Execute("Delete from afpai12 " +
                                                        "where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " +
                                                        "and chapa = @Funcionario and codvendes = @Item" + sql,
                                                        New With {.Empresa = Empresa,
                                                                  .Firma = Firma,
                                                                  .Ano = Ano,
                                                                  .Mes = Mes,
                                                                  .Movimento = Movimento,
                                                                  .Funcionario = funcionario.Codigo,
                                                                  .Item = item.Codigo}) <> 0

            End If

            Return deletado
        Catch erro As Exception
            ' The If guards against item being Nothing, because this handler can also run for the
            ' whole-employee delete.
            MsgBox("Erro ao deletar calculo mensal para o funcionário: " + funcionario.Codigo.ToString + " - " + funcionario.Nome + ", item: " + If(IsNothing(item), "", item.Codigo.ToString + " - " + item.DescricaoDetalhada), MsgBoxStyle.Critical, "Delete")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes one item from the 13th-salary table afpai16, with the same extra-sql rule as Delete.
    ''' Here item is required, because its Codigo is read without a check.
    ''' </summary>
    Public Function Delete13(funcionario As Funcionario, item As Item, Optional sql As String = "") As Boolean
        Try

            Dim deletado As Integer

            deletado = banco.Execute("Delete from afpai16 " +
                                     "where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " +
                                     "and chapa = @Funcionario and codvendes = @Item" + sql,
                                     New With {.Empresa = Empresa,
                                               .Firma = Firma,
                                               .Ano = Ano,
                                               .Mes = Mes,
                                               .Movimento = Movimento,
                                               .Funcionario = funcionario.Codigo,
                                               .Item = item.Codigo})

            Return (If(deletado = 0, False, True))

        Catch erro As Exception
            MsgBox("Erro ao deletar calculo 13º para o funcionário: " + funcionario.Codigo.ToString + " - " + funcionario.Nome + ", item: " + item.Codigo.ToString + " - " + item.DescricaoDetalhada, MsgBoxStyle.Critical, "Delete13")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes one item from the termination table afpai20, with the same extra-sql rule as Delete.
    ''' Here item is required as well.
    ''' </summary>
    Public Function DeleteRescisao(funcionario As Funcionario, item As Item, Optional sql As String = "") As Boolean
        Try

            Dim deletado As Integer

            deletado = banco.Execute("Delete from afpai20 " +
                                     "where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and movto = @Movimento " +
                                     "and chapa = @Funcionario and codvendes = @Item" + sql,
                                     New With {.Empresa = Empresa,
                                               .Firma = Firma,
                                               .Ano = Ano,
                                               .Mes = Mes,
                                               .Movimento = Movimento,
                                               .Funcionario = funcionario.Codigo,
                                               .Item = item.Codigo})

            Return (If(deletado = 0, False, True))

        Catch erro As Exception
            MsgBox("Erro ao deletar calculo rescisório para o funcionário: " + funcionario.Codigo.ToString + " - " + funcionario.Nome + ", item: " + item.Codigo.ToString + " - " + item.DescricaoDetalhada, MsgBoxStyle.Critical, "DeleteRescisao")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the five _calcular working tables as empty tables with the columns of their source
    ''' tables. No return type is declared, so the result is an Object holding True.
    ''' </summary>
    Public Function gera_tab(Ano As String, Mes As String)

        ' If a drop fails, for example because the table does not exist yet, control jumps to L0.
        ' The drops after the failing one are then not attempted, and the copies below start from
        ' there.
        On Error GoTo L0
        banco.Execute("drop table afpai12_calcular")
        banco.Execute("drop table TbMediaFerias_calcular")
        banco.Execute("drop table tbauxiliodoenca_calcular")
        banco.Execute("drop table tbsalariomaternidade_calcular")
        banco.Execute("drop table tbsalariopromaternidade_calcular")

' When every drop succeeds, execution falls through to this label as well, so the copies always
' run after the drops.
L0:
1:
        ' WHERE 1=0 matches no rows, so SELECT INTO only creates the table with the source's
        ' columns. The Empresa, Firma, Ano and Mes conditions do not change the outcome. Ano and
        ' Mes here are this method's parameters, which shadow the instance values that the other
        ' methods use.
        banco.Execute("SELECT * INTO afpai12_calcular FROM afpai12 WHERE 1=0 and codemp=" + Empresa.ToString + " and codfirma=" + Firma.ToString + " and ano = @Ano and mes = @Mes", New With {.Ano = Ano, .Mes = Mes})
        banco.Execute("SELECT * INTO TbMediaFerias_calcular FROM TbMediaFerias WHERE 1=0 and codemp=" + Empresa.ToString + " and codfirma=" + Firma.ToString + " and ano = @Ano and mes = @Mes", New With {.Ano = Ano, .Mes = Mes})
        banco.Execute("SELECT * INTO tbauxiliodoenca_calcular FROM tbauxiliodoenca WHERE 1=0 and codemp=" + Empresa.ToString + " and codfirma=" + Firma.ToString + " and ano = @Ano and mes = @Mes", New With {.Ano = Ano, .Mes = Mes})
        banco.Execute("SELECT * INTO tbsalariomaternidade_calcular FROM tbsalariomaternidade WHERE 1=0 and codemp=" + Empresa.ToString + " and codfirma=" + Firma.ToString + " and ano = @Ano and mes = @Mes", New With {.Ano = Ano, .Mes = Mes})
        ' This working table takes its columns from tbsalariomaternidade, the same source as the
        ' table created on the previous line.
        banco.Execute("SELECT * INTO tbsalariopromaternidade_calcular FROM tbsalariomaternidade WHERE 1=0 and codemp=" + Empresa.ToString + " and codfirma=" + Firma.ToString + " and ano = @Ano and mes = @Mes", New With {.Ano = Ano, .Mes = Mes})


        ' The method reaches this point only if every SELECT INTO succeeds.
        Return True

    End Function

End Class

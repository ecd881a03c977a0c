Imports Business.Data.DataBase
Imports Business.Data.Shared
Imports Dapper

Public Class SaldoBusiness
    Inherits Connection

    ''' <summary>
    ''' Writes one balance row for the current company and firm. Integers go into the SQL text as
    ''' they are. Each Decimal is turned into text, its comma is replaced with a period and the
    ''' result is quoted, so 12,5 under a comma-decimal culture becomes '12.5' for the server to
    ''' convert.
    ''' </summary>
    Public Function Insert(ByVal codigo As Integer, ByVal digito As Integer, ByVal exercicio As Integer, ByVal natureza As Integer,
                           ByVal pontosant As Decimal, ByVal horasant As Decimal, ByVal pontosatual As Decimal, ByVal horasatual As Decimal,
                           ByVal pontosrem As Decimal, ByVal horasrem As Decimal) As Boolean

        Try
            Dim x = Dapper.SqlMapper.Execute(banco, "INSERT INTO tbsaldo ( codemp, codfirma, chapa, digito, exercicio, natureza, pontosant, horasant, pontosatual, horasatual, pontosrem, horasrem )" &
                                     " VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & codigo & ", " & digito & ", " & exercicio & ", " & natureza & ", " &
                                     "'" & Replace(pontosant, ",", ".") & "', " &
                                     "'" & Replace(horasant, ",", ".") & "', " &
                                     "'" & Replace(pontosatual, ",", ".") & "', " &
                                     "'" & Replace(horasatual, ",", ".") & "', " &
                                     "'" & Replace(pontosrem, ",", ".") & "', " &
                                     "'" & Replace(horasrem, ",", ".") & "' )")

            ' True means only that Execute did not throw; the affected-row count in x is not
            ' checked.
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes every natureza row for that CHAPA and exercicio in the current company and firm.
    ''' </summary>
    Public Function Delete(ByVal codigo As Integer, ByVal exercicio As Integer) As Boolean
        Try
            Dim x = Dapper.SqlMapper.Execute(banco, "DELETE FROM tbsaldo WHERE codemp = " & [Shared].Empresa &
                                        " AND codfirma = " & [Shared].Firma &
                                        " AND chapa = " & codigo &
                                        " AND exercicio = " & exercicio & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the remaining points and hours from the latest earlier exercicio of the same natureza:
    ''' with rows for exercicio 3 and 4 and a call for 5, the descending sort puts 4 first.
    ''' FirstOrDefault gives Nothing when no earlier row exists. The row comes back untyped, with
    ''' pontosrem and horasrem as its members.
    ''' </summary>
    Public Function VerificaSaldoAnterior(ByVal codigo As Integer, ByVal exercicio As Integer, ByVal natureza As Integer)
        Try
            Dim x = Dapper.SqlMapper.Query(banco, "Select pontosrem, horasrem from tbsaldo where codemp = @Empresa AND codfirma = @Firma AND chapa = @Codigo AND exercicio < @exercicio AND natureza = @natureza order by exercicio desc",
                                                    New With {.empresa = [Shared].Empresa,
                                                              .firma = [Shared].Firma,
                                                              .codigo = codigo,
                                                              .exercicio = exercicio,
                                                              .natureza = natureza}).FirstOrDefault
            Return x
        Catch ex As Exception
            ' Unlike Insert and Delete, errors here are rethrown to the caller.
            Throw
        End Try
    End Function


End Class

' These methods check payroll tables for one company, firm, year and month, either counting
' 13th-salary value rows or finding the IDTipoCalculo of the movements that carry a given base or
' deduction. Each runs one Dapper query through banco and unwraps it with FirstOrDefault, so a
' period with no matching row yields 0. Empresa, Firma, Ano and Mes are read from members not
' declared here. Methods come in pairs: the parameterless one uses the instance's period, while
' the Manutencao twin takes the year and month as arguments and still uses the instance's company
' and firm. On a failed query some methods rethrow and others return 0, so callers must know which
' kind they call.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Dapper
Imports DevExpress.XtraEditors


Partial Public Class ItemBusiness
    Inherits Connection

    'FUNÇÃO VERIFICA CALCULO 13 SALARIO
    Public Function VerificaCalculoFGTS_13() As Int32
        Try
            ' COUNT(*) always yields exactly one row, so FirstOrDefault only unwraps it; the
            ' result is the number of VALORES_13 rows for the period, and 0 means none exist.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT COUNT(*) FROM VALORES_13 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' A failed query is passed on to the caller, so it is not mistaken for a period with
            ' nothing calculated.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Inside this method the Ano and Mes parameters shadow the instance members, so the anonymous
    ''' object sends the arguments, while Empresa and Firma still come from the instance.
    ''' </summary>
    Public Function VerificaCalculoFGTS_13Manutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT COUNT(*) FROM VALORES_13 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' Throw with no operand rethrows the original exception and keeps its stack trace.
            Throw
        End Try
    End Function

    'FUNÇÃO VERIFICA TIPO CALCULO 
    Public Function VerificaIdTipoCalculo() As Int32
        Try
            ' VALORES rows are joined to Movimento on company, firm, year, month and MOVTO, and
            ' only rows with BASEFGTS above zero count. DISTINCT can still leave several types,
            ' and with no ORDER BY the one returned is whichever row the database sends first. For
            ' example, matches of types 11, 11 and 12 reduce to 11 and 12, and either may be
            ' returned.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT IDTipoCalculo FROM VALORES V INNER JOIN Movimento M ON V.CODEMP = M.CodEmp AND V.CODFIRMA = M.CODFIRMA AND V.ANO = M.Ano AND V.MES = M.MES AND V.MOVTO = M.MOVTO WHERE V.CODEMP = @Empresa AND V.CODFIRMA = @Firma AND V.ANO = @Ano AND V.MES = @Mes AND V.BASEFGTS > 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' A failed query is passed on. A 0 covers only no row with BASEFGTS above zero or no
            ' matching Movimento row.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' This lets a caller check any year and month without changing the instance's Ano and Mes. The
    ''' query and the rethrow on failure are the same as in VerificaIdTipoCalculo.
    ''' </summary>
    Public Function VerificaIdTipoCalculoManutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT IDTipoCalculo FROM VALORES V INNER JOIN Movimento M ON V.CODEMP = M.CodEmp AND V.CODFIRMA = M.CODFIRMA AND V.ANO = M.Ano AND V.MES = M.MES AND V.MOVTO = M.MOVTO WHERE V.CODEMP = @Empresa AND V.CODFIRMA = @Firma AND V.ANO = @Ano AND V.MES = @Mes AND V.BASEFGTS > 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Throw
        End Try
    End Function

    'FUNÇÃO VERIFICA TIPO CALCULO 13 SALARIO
    Public Function VerificaIdTipoCalculo_13() As Int32
        Try
            ' Uses the same join and BASEFGTS filter as VerificaIdTipoCalculo, but reads
            ' VALORES_13 instead of VALORES.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT IDTipoCalculo FROM VALORES_13 V INNER JOIN Movimento M ON V.CODEMP = M.CodEmp AND V.CODFIRMA = M.CODFIRMA AND V.ANO = M.Ano AND V.MES = M.MES AND V.MOVTO = M.MOVTO WHERE V.CODEMP = @Empresa AND V.CODFIRMA = @Firma AND V.ANO = @Ano AND V.MES = @Mes AND V.BASEFGTS > 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' Unlike the VALORES version, the exception is swallowed, so a failed query and a
            ' period with no matching row both give the caller 0.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Takes the period as arguments. Like its parameterless twin, it returns 0 instead of
    ''' rethrowing.
    ''' </summary>
    Public Function VerificaIdTipoCalculo_13Manutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT IDTipoCalculo FROM VALORES_13 V INNER JOIN Movimento M ON V.CODEMP = M.CodEmp AND V.CODFIRMA = M.CODFIRMA AND V.ANO = M.Ano AND V.MES = M.MES AND V.MOVTO = M.MOVTO WHERE V.CODEMP = @Empresa AND V.CODFIRMA = @Firma AND V.ANO = @Ano AND V.MES = @Mes AND V.BASEFGTS > 0", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'FUNÇÃO VERIFICA SE É RECOLHIDO 65 ANOS
    Public Function VerificaIdTipoCalculoAposentado() As Int32
        Try
            ' BasesItemIR is joined to Movimento through M.ID = B.IdMovimento rather than MOVTO.
            ' Only rows whose Desconto65 compares above '0' and whose movement type is 10, 11 or
            ' 12 are kept.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (10, 11, 12)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' The caller gets 0 only when no movement carries this deduction. A failed query is
            ' passed on.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Takes year and month as arguments. Failures are rethrown here, matching
    ''' VerificaIdTipoCalculoAposentado.
    ''' </summary>
    Public Function VerificaIdTipoCalculoAposentadoManutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (10, 11, 12)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Throw
        End Try
    End Function

    'FUNÇÃO VERIFICA SE É RECOLHIDO 65 ANOS 13 SALARIO
    Public Function VerificaIdTipoCalculoAposentado13() As Int32
        Try
            ' Uses the same Desconto65 filter as VerificaIdTipoCalculoAposentado, but restricted
            ' to types 20, 21 and 22.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (20, 21, 22)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' Here a failure becomes 0, while the 10 to 12 version rethrows, so the two cannot be
            ' swapped without changing how errors reach the caller.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Takes the period as arguments, and both outcomes of no row and failure return 0.
    ''' </summary>
    Public Function VerificaIdTipoCalculoAposentado13Manutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.Desconto65 > '0' AND M.IDTipoCalculo IN (20, 21, 22)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'FUNÇÃO VERIFICA SE É RECOLHIDO MOLESTIA GRAVE
    Public Function VerificaIdTipoCalculoMolestia() As Int32
        Try
            ' Uses the same BasesItemIR join as the Desconto65 checks, but filters on
            ' MolestiaGrave above '0' for types 10, 11 and 12.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (10, 11, 12)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' Any exception becomes 0, which matches the value for a period where no movement
            ' carries this base.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' This is the period-argument twin of VerificaIdTipoCalculoMolestia, with the same filter and
    ''' the same 0 on failure.
    ''' </summary>
    Public Function VerificaIdTipoCalculoMolestiaManutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (10, 11, 12)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'FUNÇÃO VERIFICA SE É RECOLHIDO MOLESTIA GRAVE 13 SALARIO
    Public Function VerificaIdTipoCalculoMolestia13() As Int32
        Try
            ' Uses the MolestiaGrave filter restricted to types 20, 21 and 22.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (20, 21, 22)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Takes year and month from the arguments, while company and firm come from the instance. It
    ''' returns 0 on failure.
    ''' </summary>
    Public Function VerificaIdTipoCalculoMolestia13Manutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.MolestiaGrave > '0' AND M.IDTipoCalculo IN (20, 21, 22)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'FUNÇÃO VERIFICA SE É DESCONTO SIMPLIFICADO
    Public Function VerificaIdTipoCalculoDescontoSimp() As Int32
        Try
            ' Filters on DescontoSimp above '0' for types 10, 11 and 12, with the same join on
            ' M.ID = B.IdMovimento.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (10, 11, 12)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' A failure becomes 0, so a 0 here does not prove that no movement used DescontoSimp.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' This is the period-argument twin of VerificaIdTipoCalculoDescontoSimp and returns 0 on
    ''' failure.
    ''' </summary>
    Public Function VerificaIdTipoCalculoDescontoSimpManutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (10, 11, 12)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'FUNÇÃO VERIFICA SE É DESCONTO SIMPLIFICADO 13 SALARIO
    Public Function VerificaIdTipoCalculoDescontoSimp13() As Int32
        Try
            ' This is the DescontoSimp filter restricted to types 20, 21 and 22. Here, 0 means
            ' no match or a failure.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (20, 21, 22)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' This is the period-argument twin of VerificaIdTipoCalculoDescontoSimp13.
    ''' </summary>
    Public Function VerificaIdTipoCalculoDescontoSimp13Manutencao(Ano As Int32, Mes As Int32) As Int32
        Try
            ' As in the other DISTINCT queries, if more than one of types 20, 21 and 22 matches,
            ' the value returned depends on the database's row order.
            Dim total As Int32 = (banco.Query(Of Int32)("SELECT DISTINCT M.IDTipoCalculo FROM BasesItemIR B INNER JOIN Movimento M ON M.CodEmp = B.CodEmp AND M.CodFirma = B.Codfirma AND M.Ano = B.Ano AND M.MES = B.Mes AND M.ID = B.IdMovimento WHERE B.CODEMP = @Empresa AND B.CODFIRMA = @Firma AND B.Ano = @Ano AND B.MES = @Mes AND B.DescontoSimp > '0' AND M.IDTipoCalculo IN (20, 21, 22)", New With {.Empresa = Empresa, .Firma = Firma, .Ano = Ano, .Mes = Mes}).FirstOrDefault())
            Return total
        Catch ex As Exception
            ' The result is 0 both when no row matches and when the query fails.
            Return 0
        End Try
    End Function

End Class

Imports System.Windows.Forms
Imports Dapper
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Partial Public Class CalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' Sums valvendes for one employee (chapa) in the current [Shared] company, firm, year and
    ''' month, counting only items with codvendes below 500 whose afpai03 row has incrpps = 'S'.
    ''' Because that afpai03 condition sits in WHERE, rows with no matching afpai03 row are dropped
    ''' even though the join is LEFT. All four [Shared] values must be set before the call.
    ''' </summary>
    Public Function BaseCalculoMensalAtuarial(funcionario As String) As Decimal
        Try
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM (valvendes) FROM afpai12 a12 LEFT JOIN afpai03 a3 ON a12.codemp = a3.codemp AND a12.codfirma = a3.codfirma AND a12.ano = a3.ano AND a12.mes = a3.mes AND a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND a12.mes = @mes AND a12.codvendes < 500 AND a3.incrpps = 'S' and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .funcionario = funcionario}).FirstOrDefault
            Return valor
        Catch ex As Exception
            ' Any exception yields -1 rather than zero, so callers must check for -1 before
            ' treating the result as an amount.
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Same query as BaseCalculoMensalAtuarial without the incrpps filter, so it counts every item
    ''' below 500 for the employee in the period. That includes items with no afpai03 row. The
    ''' result is therefore never less than the base figure computed from the same data.
    ''' </summary>
    Public Function RemuneracaoMensalAtuarial(funcionario As String) As Decimal
        Try
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM (valvendes) FROM afpai12 a12 LEFT JOIN afpai03 a3 ON a12.codemp = a3.codemp AND a12.codfirma = a3.codfirma AND a12.ano = a3.ano AND a12.mes = a3.mes AND a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND a12.mes = @mes AND a12.codvendes < 500 and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .funcionario = funcionario}).FirstOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Narrows the sum to items whose afpai03 codtab is 14, 91 or 20. Since codtab is read from A3,
    ''' items without a matching afpai03 row are excluded. Returns -1 on failure, like its siblings.
    ''' </summary>
    Public Function ContribuicaoMensalAtuarial(funcionario As String) As Decimal
        Try
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM (VALVENDES) FROM AFPAI12 A12 LEFT JOIN AFPAI03 A3 ON A12.CODEMP = A3.CODEMP AND A12.CODFIRMA = A3.CODFIRMA AND A12.ANO = A3.ANO AND A12.MES = A3.MES AND A12.CODVENDES = A3.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND ( A3.CODTAB = 14 OR A3.CODTAB = 91 OR A3.CODTAB = 20 ) AND A12.CODVENDES < 500 AND A12.CHAPA = @Funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes, .funcionario = funcionario}).FirstOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Sums an employee's items below 500 over a range of months, comparing periods as ano*100+mes.
    ''' Example: AnoProg 2023, MesProg 11 and current 2024/02 give 202311 &lt;= period &lt; 202402,
    ''' so November 2023 through January 2024 are counted and the current month is not. Item
    ''' attributes come from the afpai03 row of the current year and month.
    ''' </summary>
    Public Function RemuneracaoAFPAI12(codigo As String, SQL As String, AnoProg As String, MesProg As String) As Decimal
        Try
            ' The SQL argument is appended verbatim after the last condition, so it must be empty
            ' or begin with its own AND/OR clause. It can only reference the named parameters
            ' bound here.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM (VALVENDES) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.CODVENDES < 500 AND (A12.ANO * 100 + A12.MES) >= (@AnoProg * 100 + @MesProg) AND (A12.ANO * 100 + A12.MES) < (@Ano * 100 + @Mes) AND A3.ANO = @Ano AND A3.MES = @Mes " & SQL & "", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .movimento = [Shared].Movimento, .ano = [Shared].Ano, .mes = [Shared].Mes, .AnoProg = AnoProg, .mesProg = MesProg, .codigo = codigo}).SingleOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Sums the current month's items below 500 flagged TetoConstitucional = 1 for the employee and
    ''' movimento. ISNULL turns an empty match into 0, so a valid result is never NULL.
    ''' </summary>
    Public Function VerificaTetoVencimentos(Funcionario As Integer) As Decimal
        Try
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT CONVERT(DECIMAL(18,2),ISNULL(SUM (ValVendes), 0)) as ValVendes FROM AFPAI12 A INNER JOIN AFPAI03 B ON B.CodEmp = A.CodEmp AND B.CodFirma = A.Codfirma AND B.Ano = A.Ano AND B.Mes = A.Mes AND B.CodVendes = A.CodVendes WHERE A.Codemp = @Empresa AND a.codfirma = @Firma AND A.MOVTO = @Movimento AND A.ano = @Ano AND A.Mes = @Mes AND A.Chapa = @Funcionario AND B.TetoConstitucional = 1 AND A.CodVendes < 500", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .movimento = [Shared].Movimento, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = Funcionario}).SingleOrDefault
            Return valor
        Catch ex As Exception
            ' Failure returns zero, not -1, so a failed check looks the same as having no capped
            ' items.
            Return CDec("0,00")
        End Try
    End Function

    ''' <summary>
    ''' Mirror of VerificaTetoVencimentos over codvendes 500 and above. Together the two methods
    ''' split the capped items at code 500.
    ''' </summary>
    Public Function VerificaTetoDescontos(Funcionario As Integer) As Decimal
        Try
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT CONVERT(DECIMAL(18,2),ISNULL(SUM (ValVendes), 0)) as ValVendes FROM AFPAI12 A INNER JOIN AFPAI03 B ON B.CodEmp = A.CodEmp AND B.CodFirma = A.Codfirma AND B.Ano = A.Ano AND B.Mes = A.Mes AND B.CodVendes = A.CodVendes WHERE A.Codemp = @Empresa AND a.codfirma = @Firma and A.MOVTO = @Movimento  AND A.ano = @Ano AND A.Mes = @Mes AND A.Chapa = @Funcionario AND B.TetoConstitucional = 1 AND A.CodVendes >= 500", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .movimento = [Shared].Movimento, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Funcionario = Funcionario}).SingleOrDefault
            Return valor
        Catch ex As Exception
            Return CDec("0,00")
        End Try
    End Function

    ''' <summary>
    ''' Same period-range sum as RemuneracaoAFPAI12, but read from AFPAI12_CALCULAR, with the
    ''' afpai03 row matched on year and month as well as item code.
    ''' </summary>
    Public Function RemuneracaoAFPAI12Calcular(codigo As String, SQL As String, AnoProg As String, MesProg As String) As Decimal
        Try
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM (VALVENDES) FROM AFPAI12_CALCULAR A12C INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12C.CODEMP AND A3.CODFIRMA = A12C.CODFIRMA AND A3.ANO = A12C.ANO AND A3.MES = A12C.MES AND A3.CODVENDES = A12C.CODVENDES WHERE A12C.CODEMP = @Empresa AND A12C.CODFIRMA = @Firma AND A12C.MOVTO = @Movimento AND A12C.CHAPA = @Codigo AND A12C.codvendes < 500 AND (A12C.ano * 100 + A12C.mes) >= (@AnoProg * 100 + @MesProg) AND (A12C.ano * 100 + A12C.MES) < (@Ano * 100 + @Mes) AND A3.ANO = @Ano AND A3.MES = @Mes " & SQL & "", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .movimento = [Shared].Movimento, .ano = [Shared].Ano, .mes = [Shared].Mes, .AnoProg = AnoProg, .mesProg = MesProg, .codigo = codigo}).FirstOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Two steps: first find the latest month in the current year with an entry matching codtab 1
    ''' or 71 or TipoVerba 116, then sum that month only. Example: matching entries in months 3 and
    ''' 7 give mes = 7, and only month 7 is summed. No movimento filter applies, and [Shared].Mes is
    ''' not used.
    ''' </summary>
    Public Function ValorAposentadoria(funcionario As String) As Decimal
        Try
            Dim mes As Integer = banco.Query(Of Integer)("SELECT Max(a12.Mes) FROM afpai12 a12 left join afpai03 a3 on a12.codemp = a3.codemp and a12.codfirma = a3.codfirma and a12.ano = a3.ano and a12.mes = a3.mes and a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND (a12.codtab = '1' or a12.codtab = '71' or TipoVerba = 116) and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .funcionario = funcionario}).FirstOrDefault
            ' The month from the first query is bound in place of [Shared].Mes, so the sum follows
            ' the latest month with data rather than the current month.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT Sum(valvendes) FROM afpai12 a12 left join afpai03 a3 on a12.codemp = a3.codemp and a12.codfirma = a3.codfirma and a12.ano = a3.ano and a12.mes = a3.mes and a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND a12.mes = @mes AND (a12.codtab = '1' or a12.codtab = '71' or TipoVerba = 116) and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = mes, .funcionario = funcionario}).FirstOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Same latest-month-then-sum pattern for codtab 14 or 11, read from afpai12 alone without a
    ''' join.
    ''' </summary>
    Public Function ValorContribuicao(funcionario As String) As Decimal
        Try
            Dim mes As Integer = banco.Query(Of Integer)("SELECT Max(a12.Mes) FROM afpai12 a12 WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND (a12.codtab = '14' or a12.codtab = '11') and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .funcionario = funcionario}).FirstOrDefault
            ' ISNULL makes the sum 0 when the chosen month has no matching rows.
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT ISNULL(Sum(valvendes), 0) FROM afpai12 a12 WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND a12.mes = @mes AND (a12.codtab = '14' or a12.codtab = '11') and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = mes, .funcionario = funcionario}).FirstOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Latest-month-then-sum pattern for codtab '01' or '70' or afpai03 tipoVerba 117. The
    ''' tipoVerba test makes the afpai03 join matter for those rows.
    ''' </summary>
    Public Function ValorPensao(funcionario As String) As Decimal
        Try
            Dim mes As Integer = banco.Query(Of Integer)("SELECT Max(a12.Mes) FROM afpai12 a12 left join afpai03 a3 on a12.codemp = a3.codemp and a12.codfirma = a3.codfirma and a12.ano = a3.ano and a12.mes = a3.mes and a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND (a12.codtab = '01' or a12.codtab = '70' or a3.tipoVerba = 117) and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .funcionario = funcionario}).FirstOrDefault
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT Sum(valvendes) FROM afpai12 a12 left join afpai03 a3 on a12.codemp = a3.codemp and a12.codfirma = a3.codfirma and a12.ano = a3.ano and a12.mes = a3.mes and a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND a12.mes = @mes AND (a12.codtab = '01' or a12.codtab = '70' or a3.tipoVerba = 117) and a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = mes, .funcionario = funcionario}).FirstOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Finds the latest month in the year with any item below 500 for the employee. It then totals
    ''' every item below 500 in that month, regardless of codtab.
    ''' </summary>
    Public Function ValorTotalPensao(funcionario As String) As Decimal
        Try
            Dim mes As Integer = banco.Query(Of Integer)("SELECT MAX (a12.Mes) FROM afpai12 a12 LEFT JOIN afpai03 a3 ON a12.codemp = a3.codemp AND a12.codfirma = a3.codfirma AND a12.ano = a3.ano AND a12.mes = a3.mes AND a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND a12.CodVendes < 500 AND a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .funcionario = funcionario}).FirstOrDefault
            Dim valor As Decimal = banco.Query(Of Decimal)("SELECT SUM (valvendes) FROM afpai12 a12 LEFT JOIN afpai03 a3 ON a12.codemp = a3.codemp AND a12.codfirma = a3.codfirma AND a12.ano = a3.ano AND a12.mes = a3.mes AND a12.codvendes = a3.codvendes WHERE a12.codemp = @empresa AND a12.codfirma = @firma AND a12.ano = @ano AND a12.mes = @mes AND a12.CodVendes < 500 AND a12.chapa = @funcionario", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ano = [Shared].Ano, .mes = mes, .funcionario = funcionario}).FirstOrDefault
            Return valor
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Reports whether any calculation rows exist for the current period and movimento, ignoring
    ''' employees listed in bloqueados. Type "D" reads AFPAI16; any other type reads AFPAI12.
    ''' </summary>
    Public Function VerificaExisteCalculo(bloqueados As String(), TipoCalculo As String, aniversariantes As Boolean) As Boolean
        Try
            Dim rs As New List(Of Calculo)
            If TipoCalculo = "D" Then
                ' All rows for the period are fetched, and the blocked employees are filtered out
                ' in memory afterwards.
                rs = banco.Query(Of Calculo)("SELECT chapa as Funcionario, codvendes as item FROM AFPAI16 WHERE CODEMP = @Empresa and CODFIRMA = @Firma and Ano = @Ano and Mes = @Mes and movto = @Movimento", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento})
                ' In this branch bloqueados is used without a Nothing check, so callers passing
                ' "D" must supply an array.
                rs = rs.Where(Function(x) Not bloqueados.Contains(x.Funcionario)).ToList
                If rs.Count > 0 Then
                    If Not aniversariantes Then
                        Return True
                    End If
                    Return True
                End If
            Else
                rs = banco.Query(Of Calculo)("SELECT chapa as Funcionario, codvendes as item FROM AFPAI12 WHERE CODEMP = @Empresa and CODFIRMA = @Firma and Ano = @Ano and Mes = @Mes and movto = @Movimento", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Movimento = [Shared].Movimento})
                ' Here a Nothing bloqueados means no employee is excluded.
                If bloqueados IsNot Nothing Then rs = rs.Where(Function(x) Not bloqueados.Contains(x.Funcionario)).ToList
                If rs.Count > 0 Then
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            ' Shows a critical message box and returns False, so a query failure reads as "no
            ' calculation" to the caller.
            MsgBox("Erro ao verificar calculo!", MsgBoxStyle.Critical, "VerificaExisteCalculo")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Funcionarios que tiveram calculos realizados no mensal
    ''' </summary>
    ''' <returns></returns>
    Public Function GetCalculadosMensal() As List(Of Calculo)
        ' Returns the distinct employee codes (chapa) that have AFPAI12 rows in the current
        ' company, firm, year, month and movimento. Only the Funcionario field of each Calculo is
        ' filled.
        Try
            ' Movimento is appended to the SQL text as a literal, while the other filters are
            ' bound parameters.
            Dim sql As String = " and movto = " & [Shared].Movimento
            Dim rs As New List(Of Calculo)
            rs = banco.Query(Of Calculo)("select distinct chapa as Funcionario from AFPAI12 where Codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes " & sql & "", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes}).ToList
            Return rs
        Catch ex As Exception
            MsgBox("Erro ao carregar funcionários calculados no mensal.", MsgBoxStyle.Critical, "GetCalculoMensal")
            ' After the error message the method returns Nothing, not an empty list, so callers
            ' must test for Nothing before iterating.
            Return Nothing
        End Try
    End Function

End Class

Imports Dapper
''' <summary>
''' Every query here filters on company, firm and movement taken from [Shared], so those values must
''' be set before any call. The AFPAI12, AFPAI16 and AFPAI20 method sets run the same SQL and differ
''' only in the source table and in how they handle errors.
''' </summary>
Public Class RelatorioIRRFBusiness
    Inherits Connection

    ''' <summary>
    ''' Lists the distinct employees found in AFPAI12 for the [Shared] company, firm and movement.
    ''' The year/month condition is not built in: sqlano is inserted verbatim as a complete boolean
    ''' condition, and Sql is appended after the movement test. With no As clause the result is
    ''' typed Object, but at run time it is a List(Of RelatorioIRRF).
    ''' </summary>
    Public Function VerificaTodosFuncionarioMensal(sqlano As String, Sql As String)
        Try
            ' Worked example: sqlano = "A.ANO = @Ano AND A.MES = @Mes" and Sql = "ORDER BY
            ' A9.NOME" give "WHERE A.CODEMP = @Empresa AND A.CODFIRMA = @Firma AND A.ANO = @Ano
            ' AND A.MES = @Mes AND A.MOVTO = @Movimento ORDER BY A9.NOME". Ano and Mes from
            ' [Shared] are bound so that such fragments can use @Ano and @Mes. Any extra condition
            ' passed in Sql must therefore start with AND. The AFPAI07 join matches year and
            ' month, so an AFPAI12 row without an AFPAI07 row for the same period is dropped. The
            ' AFPAI09 join ignores the period, so an employee keeps one registration row per
            ' period.
            Dim retorno As List(Of RelatorioIRRF) = banco.Query(Of RelatorioIRRF)("SELECT DISTINCT A.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A.ANO, A.MES FROM AFPAI12 A " +
                                     "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A.CODEMP AND A7.CODFIRMA = A.CODFIRMA AND A7.ANO = A.ANO AND A7.MES = A.MES AND A7.CHAPA = A.CHAPA " +
                                     "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                                     "WHERE A.CODEMP = @Empresa AND " +
                                     "A.CODFIRMA = @Firma AND " + sqlano + " AND " +
                                     "A.MOVTO = @Movimento " + Sql, New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma, Key .Ano = [Shared].Ano, Key .Mes = [Shared].Mes, Key .Movimento = [Shared].Movimento}).ToList()

            Return retorno
        Catch ex As Exception
            ' Errors are shown to the user here and not passed on, so the caller cannot tell a
            ' failed query from a period with no employees.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' Both end with an empty list.
            Return New List(Of RelatorioIRRF)
        End Try
    End Function

    ''' <summary>
    ''' Same query and fragment rules as VerificaTodosFuncionarioMensal, reading AFPAI16 instead of
    ''' AFPAI12, with the same message-box-and-empty-list error handling.
    ''' </summary>
    Public Function VerificaTodosFuncionario13(sqlano As String, Sql As String)
        Try
            Dim retorno As List(Of RelatorioIRRF) = banco.Query(Of RelatorioIRRF)("SELECT DISTINCT A.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A.ANO, A.MES FROM AFPAI16 A " +
                                     "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A.CODEMP AND A7.CODFIRMA = A.CODFIRMA AND A7.ANO = A.ANO AND A7.MES = A.MES AND A7.CHAPA = A.CHAPA " +
                                     "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                                     "WHERE A.CODEMP = @Empresa AND " +
                                     "A.CODFIRMA = @Firma AND " + sqlano + " AND " +
                                     "A.MOVTO = @Movimento " + Sql, New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma, Key .Ano = [Shared].Ano, Key .Mes = [Shared].Mes, Key .Movimento = [Shared].Movimento}).ToList()

            Return retorno
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return New List(Of RelatorioIRRF)
        End Try
    End Function
    ''' <summary>
    ''' Reads AFPAI12 exactly like VerificaTodosFuncionarioMensal, so equal inputs return the same
    ''' rows. The table is aliased A12 here, though, so any column references in sqlano or Sql must
    ''' use the A12 prefix, not A. A fragment written for the other methods would make the query
    ''' fail and return an empty list.
    ''' </summary>
    Public Function VerificaTodosFuncionario13Mensal(sqlano As String, Sql As String)
        Try
            Dim retorno As List(Of RelatorioIRRF) = banco.Query(Of RelatorioIRRF)("SELECT DISTINCT A12.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A12.ANO, A12.MES FROM AFPAI12 A12 " +
                                     "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA " +
                                     "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                                     "WHERE A12.CODEMP = @Empresa AND " +
                                     "A12.CODFIRMA = @Firma AND " + sqlano + " AND " +
                                     "A12.MOVTO = @Movimento " + Sql, New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma, Key .Ano = [Shared].Ano, Key .Mes = [Shared].Mes, Key .Movimento = [Shared].Movimento}).ToList()

            Return retorno
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return New List(Of RelatorioIRRF)
        End Try
    End Function
    ''' <summary>
    ''' Same query and fragment rules as VerificaTodosFuncionarioMensal, reading AFPAI20 instead of
    ''' AFPAI12.
    ''' </summary>
    Public Function VerificaTodosFuncionarioRec(sqlano As String, Sql As String)
        Try
            Dim retorno As List(Of RelatorioIRRF) = banco.Query(Of RelatorioIRRF)("SELECT DISTINCT A.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A.ANO, A.MES FROM AFPAI20 A " +
                                     "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A.CODEMP AND A7.CODFIRMA = A.CODFIRMA AND A7.ANO = A.ANO AND A7.MES = A.MES AND A7.CHAPA = A.CHAPA " +
                                     "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                                     "WHERE A.CODEMP = @Empresa AND " +
                                     "A.CODFIRMA = @Firma AND " + sqlano + " AND " +
                                     "A.MOVTO = @Movimento " + Sql, New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma, Key .Ano = [Shared].Ano, Key .Mes = [Shared].Mes, Key .Movimento = [Shared].Movimento}).ToList()

            Return retorno
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return New List(Of RelatorioIRRF)
        End Try
    End Function

    ''' <summary>
    ''' Looks up one employee (Codigo) in AFPAI12 for an explicit year and month rather than the
    ''' [Shared] period. The result is normally zero or one row. An empty list means there is no
    ''' AFPAI12 row for that employee and period with matching AFPAI07 and AFPAI09 rows.
    ''' </summary>
    Public Function VerificaFuncionario(Codigo As String, Ano As Integer, Mes As Integer) As List(Of RelatorioIRRF)

        Try
            ' Chapa, year and month are fixed, so DISTINCT can only yield several rows when
            ' AFPAI09 holds more than one distinct digit, name or CPF for the same chapa. The
            ' anonymous object's lower-case property names feed the @-prefixed parameters.
            Dim retorno As List(Of RelatorioIRRF) = banco.Query(Of RelatorioIRRF)("SELECT DISTINCT A.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A.ANO, A.MES FROM AFPAI12 A " +
                                     "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A.CODEMP AND A7.CODFIRMA = A.CODFIRMA AND A7.ANO = A.ANO AND A7.MES = A.MES AND A7.CHAPA = A.CHAPA " +
                                     "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                                     "WHERE A.CODEMP = @Empresa AND " +
                                     "A.CODFIRMA = @Firma AND " +
                                     "A.MOVTO = @Movimento AND " +
                                     "A.CHAPA = @Codigo AND " +
                                     "A.ANO = @Ano AND " +
                                     "A.MES = @Mes ", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, Key .movimento = [Shared].Movimento, Key .codigo = Codigo, Key .ano = Ano, Key .mes = Mes}).ToList()

            Return retorno
        Catch ex As Exception
            ' The exception propagates to the caller with its original stack trace. This differs
            ' from the bulk methods above, which show a message box and return an empty list.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 counterpart of VerificaFuncionario, with the same inputs and SQL shape.
    ''' </summary>
    Public Function VerificaFuncionario13(Codigo As String, Ano As Integer, Mes As Integer) As List(Of RelatorioIRRF)

        Try
            Dim retorno As List(Of RelatorioIRRF) = banco.Query(Of RelatorioIRRF)("SELECT DISTINCT A.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A.ANO, A.MES FROM AFPAI16 A " +
                                     "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A.CODEMP AND A7.CODFIRMA = A.CODFIRMA AND A7.ANO = A.ANO AND A7.MES = A.MES AND A7.CHAPA = A.CHAPA " +
                                     "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                                     "WHERE A.CODEMP = @Empresa AND " +
                                     "A.CODFIRMA = @Firma AND " +
                                     "A.MOVTO = @Movimento AND " +
                                     "A.CHAPA = @Codigo AND " +
                                     "A.ANO = @Ano AND " +
                                     "A.MES = @Mes ", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, Key .movimento = [Shared].Movimento, Key .codigo = Codigo, Key .ano = Ano, Key .mes = Mes}).ToList()

            Return retorno
        Catch ex As Exception
            ' On failure this returns Nothing instead of rethrowing. Callers must check for
            ' Nothing separately from an empty list, which means no match.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI20 counterpart of VerificaFuncionario, with the same inputs and SQL shape.
    ''' </summary>
    Public Function VerificaFuncionarioRec(Codigo As String, Ano As Integer, Mes As Integer) As List(Of RelatorioIRRF)

        Try
            Dim retorno As List(Of RelatorioIRRF) = banco.Query(Of RelatorioIRRF)("SELECT DISTINCT A.CHAPA AS Codigo, A9.DIGITO, A9.NOME, A9.CPF, A.ANO, A.MES FROM AFPAI20 A " +
                                     "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A.CODEMP AND A7.CODFIRMA = A.CODFIRMA AND A7.ANO = A.ANO AND A7.MES = A.MES AND A7.CHAPA = A.CHAPA " +
                                     "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA " +
                                     "WHERE A.CODEMP = @Empresa AND " +
                                     "A.CODFIRMA = @Firma AND " +
                                     "A.MOVTO = @Movimento AND " +
                                     "A.CHAPA = @Codigo AND " +
                                     "A.ANO = @Ano AND " +
                                     "A.MES = @Mes ", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, Key .movimento = [Shared].Movimento, Key .codigo = Codigo, Key .ano = Ano, Key .mes = Mes}).ToList()

            Return retorno
        Catch ex As Exception
            ' Returns Nothing on any error, just like VerificaFuncionario13, so a caller that
            ' indexes the list directly would get a NullReferenceException.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the calculation lines one employee has in AFPAI12 for the given year and month. Each
    ''' line carries its code, hours and value, plus the description, table code and INCIRRF flag
    ''' from AFPAI03. The declared return type is Object, but the value is a List(Of
    ''' ConsultaCalculo).
    ''' </summary>
    Public Function VerificaItemCalculo(codigo As String, Ano As Integer, Mes As Integer, contarTodos As List(Of RelatorioIRRF))
        Try

            ' AFPAI03 is joined on the same year and month as well as on CODVENDES, so each line
            ' uses that period's item definition. A line with no AFPAI03 entry for that period is
            ' left out. Without DISTINCT, repeated codes stay as separate rows. ORDER BY CODVENDES
            ' returns them in ascending code order, for example 10, 10, 25.
            Dim retorno As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT " +
                                                                   "A.CHAPA AS CODIGO, " +
                                                                   "A.CODVENDES AS Item, " +
                                                                   "A3.desres AS Descricao, " +
                                                                   "A.HVENDES AS Horas, " +
                                                                   "A.VALVENDES AS Valor, " +
                                                                   "A.ANO, " +
                                                                   "A.MES, " +
                                                                   "A3.CODTAB, " +
                                                                   "A3.INCIRRF " +
                                                                   "FROM AFPAI12 A " +
                                                                   "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A.CODEMP AND A3.CODFIRMA = A.CODFIRMA AND A3.ANO = A.ANO AND A3.MES = A.MES AND A3.CODVENDES = A.CODVENDES " +
                                                                   "WHERE A.CODEMP = @Empresa AND " +
                                                                   "A.CODFIRMA = @Firma AND " +
                                                                   "A.ANO = @Ano AND " +
                                                                   "A.MES = @Mes AND " +
                                                                   "A.CHAPA = @Codigo AND " +
                                                                   "A.MOVTO = @Movimento ORDER BY A.CODVENDES", New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = [Shared].Movimento, Key .codigo = codigo}).ToList()
            Return retorno
        Catch ex As Exception
            ' Query errors are rethrown to the caller unchanged.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Same line query as VerificaItemCalculo, reading AFPAI16. The item definitions still come
    ''' from AFPAI03 for the matching period.
    ''' </summary>
    Public Function VerificaItemCalculo13(codigo As String, Ano As Integer, Mes As Integer, contarTodos As List(Of RelatorioIRRF))
        Try

            Dim retorno As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT " +
                                                                   "A.CHAPA AS CODIGO, " +
                                                                   "A.CODVENDES AS Item, " +
                                                                   "A3.desres AS Descricao, " +
                                                                   "A.HVENDES AS Horas, " +
                                                                   "A.VALVENDES AS Valor, " +
                                                                   "A.ANO, " +
                                                                   "A.MES, " +
                                                                   "A3.CODTAB, " +
                                                                   "A3.INCIRRF " +
                                                                   "FROM AFPAI16 A " +
                                                                   "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A.CODEMP AND A3.CODFIRMA = A.CODFIRMA AND A3.ANO = A.ANO AND A3.MES = A.MES AND A3.CODVENDES = A.CODVENDES " +
                                                                   "WHERE A.CODEMP = @Empresa AND " +
                                                                   "A.CODFIRMA = @Firma AND " +
                                                                   "A.ANO = @Ano AND " +
                                                                   "A.MES = @Mes AND " +
                                                                   "A.CHAPA = @Codigo AND " +
                                                                   "A.MOVTO = @Movimento ORDER BY A.CODVENDES", New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = [Shared].Movimento, Key .codigo = codigo}).ToList()
            Return retorno
        Catch ex As Exception
            ' Returns Nothing on failure, while VerificaItemCalculo rethrows, so callers of this
            ' variant must test for Nothing.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same line query as VerificaItemCalculo, reading AFPAI20 and joining AFPAI03 in the same way.
    ''' </summary>
    Public Function VerificaItemCalculoRec(codigo As String, Ano As Integer, Mes As Integer, contarTodos As List(Of RelatorioIRRF))
        Try

            Dim retorno As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT " +
                                                                   "A.CHAPA AS CODIGO, " +
                                                                   "A.CODVENDES AS Item, " +
                                                                   "A3.desres AS Descricao, " +
                                                                   "A.HVENDES AS Horas, " +
                                                                   "A.VALVENDES AS Valor, " +
                                                                   "A.ANO, " +
                                                                   "A.MES, " +
                                                                   "A3.CODTAB, " +
                                                                   "A3.INCIRRF " +
                                                                   "FROM AFPAI20 A " +
                                                                   "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A.CODEMP AND A3.CODFIRMA = A.CODFIRMA AND A3.ANO = A.ANO AND A3.MES = A.MES AND A3.CODVENDES = A.CODVENDES " +
                                                                   "WHERE A.CODEMP = @Empresa AND " +
                                                                   "A.CODFIRMA = @Firma AND " +
                                                                   "A.ANO = @Ano AND " +
                                                                   "A.MES = @Mes AND " +
                                                                   "A.CHAPA = @Codigo AND " +
                                                                   "A.MOVTO = @Movimento ORDER BY A.CODVENDES", New With {Key .Empresa = [Shared].Empresa, Key .Firma = [Shared].Firma, Key .Ano = Ano, Key .Mes = Mes, Key .Movimento = [Shared].Movimento, Key .codigo = codigo}).ToList()
            Return retorno
        Catch ex As Exception
            ' Returns Nothing on failure, the same as VerificaItemCalculo13.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Fetches FGTS and contribution figures for one employee and period from VALORES, together
    ''' with DTFGTS from the matching AFPAI07 row. Here codigo is an Integer, while the other
    ''' methods take the employee code as a String.
    ''' </summary>
    Public Function BUSCA_PREV(codigo As Integer, Ano As Integer, Mes As Integer)
        Try
            ' The non-generic Query returns untyped dynamic rows, so callers read BASEFGTS, FGTS,
            ' BASEPREV, VALOR_FUNC and DTFGTS by name through late binding. FirstOrDefault yields
            ' Nothing when nothing matches, and the caller must test for that. There is no ORDER
            ' BY, so if several rows match, which one comes first is up to the database.
            Dim retorno = banco.Query("SELECT " +
                                      "V.BASEFGTS, " +
                                      "V.FGTS, " +
                                      "V.BASEPREV, " +
                                      "V.VALOR_FUNC, " +
                                      "A7.DTFGTS " +
                                      "FROM VALORES V " +
                                      "INNER JOIN AFPAI07 A7 ON A7.CODEMP = V.CODEMP AND A7.CODFIRMA = V.CODFIRMA AND A7.ANO = V.ANO AND A7.MES = V.MES AND A7.CHAPA = V.CHAPA " +
                                      "WHERE V.CODEMP = @Empresa AND " +
                                      "V.CODFIRMA = @Firma AND " +
                                      "V.ANO = @Ano AND " +
                                      "V.MES = @Mes AND " +
                                      "V.CHAPA = @Codigo AND " +
                                      "V.MOVTO = @Movimento",
                                      New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, Key .ano = Ano, Key .mes = Mes, Key .codigo = codigo, Key .movimento = [Shared].Movimento}).FirstOrDefault()
            Return retorno
        Catch ex As Exception
            ' Errors are rethrown unchanged, so any failure reaches the caller as an exception and
            ' never as Nothing.
            Throw
        End Try
    End Function

End Class

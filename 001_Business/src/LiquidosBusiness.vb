Imports Dapper
''' <summary>
''' Reads payroll data through Dapper in two shapes: the Verifica functions return Liquidos rows
''' that join each employee of one company, firm, year, month and movement to function, section,
''' bank and account details, and the Vencimento and Desconto functions return one decimal total per
''' employee. Each shape appears three times, reading AFPAI12 for the plain names, AFPAI16 for the
''' _13 and 13 names, and AFPAI20 for the _REC and Rescisao names. Within a shape the SQL differs
''' only in that table and its alias, so a change to one copy has to be repeated in the other two.
''' </summary>
Public Class LiquidosBusiness
    Inherits Connection
    Public Function VerificaTodosFuncionario(Sql As String, Movimento As String, IDTipoCalculo As Integer)
        ' The statement is built by concatenation before Dapper sees it. IDTipoCalculo, an
        ' Integer, becomes its digits, and the following string starts with a space, so an
        ' argument of 2 yields "M.IDTipoCalculo = 2 INNER JOIN AFPAI04 A4 ON ...". Empresa, Firma,
        ' Ano and Mes are not parameters of this method, so the anonymous object reads them from
        ' members in scope outside it. Only Movimento comes from the caller. Each property feeds
        ' the @ placeholder of the same name, letter case aside.
        Try
            ' AFPAI12 can hold several rows for one employee and movement, as the per-employee SUM
            ' queries below rely on. Each of those rows joins to the same AFPAI07, AFPAI09,
            ' AFPAI04 and Bancos rows, and no A12 column other than CHAPA, ANO and MES is
            ' selected, so DISTINCT folds them into one. Three A12 rows for one CHAPA thus give
            ' three identical joined rows and a single Liquidos. Every join is INNER, so an
            ' employee without a matching AFPAI07, AFPAI09, Movimento, AFPAI04 or Bancos row is
            ' left out entirely.
            Dim list = banco.Query(Of Liquidos)("SELECT DISTINCT A12.CHAPA AS Codigo, " +
                                                     "A9.DIGITO, " +
                                                     "A9.NOME, " +
                                                     "A9.CPF, " +
                                                     "A9.DTNASC AS DataNascimento, " +
                                                     "A9.PensaoJudicial, " +
                                                     "A7.SECAO, " +
                                                     "A7.IDConvenios, " +
                                                     "A7.CGFUNCAO, " +
                                                     "A7.FUNCDESCR, " +
                                                     "A7.BCOPAGTO, " +
                                                     "A4.COD_BANCO, " +
                                                     "A4.FANTASIA, " +
                                                     "A4.Banco, " +
                                                     "A4.COD_AGENCIA, " +
                                                     "A4.AGENCIA, " +
                                                     "CONVERT(varchar(15),A4.CODBANCO) + ' - ' + B.NOME AS BancoDescricao, " +
                                                     "A7.NROCONTA, " +
                                                     "A7.VINCRAIS AS VinculoRais, " +
                                                     "A7.TipoConta, " +
                                                     "M.IDTipoCalculo, " +
                                                     "A12.ANO, " +
                                                     "A12.MES " +
                                                "FROM AFPAI12 A12 " +
                                                     "INNER JOIN AFPAI07 A7 ON " +
                                                         "A7.CODEMP = A12.CODEMP AND " +
                                                         "A7.CODFIRMA = A12.CODFIRMA AND " +
                                                         "A7.ANO = A12.ANO AND " +
                                                         "A7.MES = A12.MES AND " +
                                                         "A7.CHAPA = A12.CHAPA " +
                                                     "INNER JOIN AFPAI09 A9 ON " +
                                                         "A9.CODEMP = A7.CODEMP AND " +
                                                        "A9.CODFIRMA = A7.CODFIRMA AND " +
                                                        "A9.CHAPA = A7.CHAPA " +
                                                     "INNER JOIN Movimento M ON " +
                                                        "M.CodEmp = A12.CODEMP AND " +
                                                        "M.CodFirma = A12.CODFIRMA AND " +
                                                        "M.Ano = A12.ANO AND " +
                                                        "M.Mes = A12.MES AND " +
                                                        "M.Movto = A12.MOVTO AND " +
                                                        "M.IDTipoCalculo = " & IDTipoCalculo &
                                                " INNER JOIN AFPAI04 A4 ON " +
                                                        "A4.CODEMPRESA = A7.CODEMP AND " +
                                                        "A4.CODBANCO = A7.BCOPAGTO " +
                                                    "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON " +
                                                        "B.ID = A4.COD_BANCO " +
                                                "WHERE A12.CODEMP = @Empresa AND " +
                                                        "A12.CODFIRMA = @Firma AND " +
                                                        "A12.ANO = @Ano AND " +
                                                        "A12.MES = @Mes AND " +
                                                        "A12.MOVTO = @Movimento " + Sql +
                                                " ORDER BY A12.CHAPA", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .Movimento = Movimento}).ToList
            ' Each row's BancoDescricao is built by SQL Server from the bank code, " - " and the
            ' Bancos name, so CODBANCO 3 with NOME 'ABC' gives "3 - ABC". Under the server's
            ' default concatenation rules, a NULL name makes the whole value NULL. The list holds
            ' one Liquidos per distinct row in CHAPA order. A period or movement with no matching
            ' rows gives an empty list, not Nothing.
            Return list
        Catch ex As Exception
            ' Throw without an argument rethrows with the original stack trace, so connection
            ' errors and SQL built from bad Sql text reach the caller unchanged; this class never
            ' substitutes a fallback value.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Same listing as VerificaTodosFuncionario, with AFPAI16 in place of AFPAI12 for the employee
    ''' rows and for the year, month and movement filters. AFPAI07, AFPAI09, Movimento, AFPAI04 and
    ''' Bancos are joined on the same keys, so the Liquidos rows have the same shape for all three
    ''' sources. Sql again must be empty or a valid continuation of the WHERE clause, and the
    ''' missing As clause again makes the return type Object.
    ''' </summary>
    Public Function VerificaTodosFuncionario_13(Sql As String, Movimento As String, IDTipoCalculo As Integer)
        ' Bancos is read through the three-part name [FolhaAuxiliar].[dbo].Bancos, so the query
        ' runs only where that database is on the same server and readable by the connection's
        ' login; otherwise SQL Server raises an error that the Catch passes on.
        Try
            ' A16 rows are filtered by the outside Empresa, Firma, Ano and Mes plus the caller's
            ' Movimento. The Movimento join keeps only movements whose IDTipoCalculo equals the
            ' argument, so a calculation type with no movement in this period returns an empty
            ' list. DISTINCT works as in the AFPAI12 query: several A16 rows for one CHAPA
            ' collapse into one Liquidos.
            Dim list As List(Of Liquidos) = banco.Query(Of Liquidos)("SELECT DISTINCT A16.CHAPA AS Codigo, " +
                                                     "A9.DIGITO, " +
                                                     "A9.NOME, " +
                                                     "A9.CPF, " +
                                                     "A9.DTNASC AS DataNascimento, " +
                                                     "A9.PensaoJudicial, " +
                                                     "A7.SECAO, " +
                                                     "A7.IDConvenios, " +
                                                     "A7.CGFUNCAO, " +
                                                     "A7.FUNCDESCR, " +
                                                     "A7.BCOPAGTO, " +
                                                     "A4.COD_BANCO, " +
                                                     "A4.FANTASIA, " +
                                                     "A4.Banco, " +
                                                     "A4.COD_AGENCIA, " +
                                                     "A4.AGENCIA, " +
                                                     "CONVERT(varchar(15),A4.CODBANCO) + ' - ' + B.NOME AS BancoDescricao, " +
                                                     "A7.NROCONTA, " +
                                                     "A7.VINCRAIS AS VinculoRais, " +
                                                     "A7.TipoConta, " +
                                                     "M.IDTipoCalculo, " +
                                                     "A16.ANO, " +
                                                     "A16.MES " +
                                                "FROM AFPAI16 A16 " +
                                                     "INNER JOIN AFPAI07 A7 ON " +
                                                         "A7.CODEMP = A16.CODEMP AND " +
                                                        "A7.CODFIRMA = A16.CODFIRMA AND " +
                                                        "A7.ANO = A16.ANO AND " +
                                                        "A7.MES = A16.MES AND " +
                                                        "A7.CHAPA = A16.CHAPA " +
                                                    "INNER JOIN AFPAI09 A9 ON " +
                                                        "A9.CODEMP = A7.CODEMP AND " +
                                                       "A9.CODFIRMA = A7.CODFIRMA AND " +
                                                       "A9.CHAPA = A7.CHAPA " +
                                                    "INNER JOIN Movimento M ON " +
                                                       "M.CodEmp = A16.CODEMP AND " +
                                                       "M.CodFirma = A16.CODFIRMA AND " +
                                                       "M.Ano = A16.ANO AND " +
                                                       "M.Mes = A16.MES AND " +
                                                       "M.Movto = A16.MOVTO AND " +
                                                       "M.IDTipoCalculo = " & IDTipoCalculo &
                                               " INNER JOIN AFPAI04 A4 ON " +
                                                       "A4.CODEMPRESA = A7.CODEMP AND " +
                                                       "A4.CODBANCO = A7.BCOPAGTO " +
                                                   "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON " +
                                                       "B.ID = A4.COD_BANCO " +
                                               "WHERE A16.CODEMP = @Empresa AND " +
                                                       "A16.CODFIRMA = @Firma AND " +
                                                       "A16.ANO = @Ano AND " +
                                                       "A16.MES = @Mes AND " +
                                                       "A16.MOVTO = @Movimento " + Sql +
                                               " ORDER BY A16.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .Movimento = Movimento}).ToList
            ' The local is typed List(Of Liquidos), but it leaves through the Object return type,
            ' so callers that want typed list members convert it back.
            Return list
        Catch ex As Exception
            ' Rethrown as is; reporting the failure is left to the caller.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Third listing variant, reading the employee rows from AFPAI20. The selected columns, joins,
    ''' DISTINCT, ordering and parameter object match the AFPAI12 and AFPAI16 versions, so a caller
    ''' can switch between the three and get Liquidos rows it handles the same way.
    ''' </summary>
    Public Function VerificaTodosFuncionario_REC(Sql As String, Movimento As String, IDTipoCalculo As Integer)
        ' The Movimento argument is a String here, while the Vencimento and Desconto functions
        ' take an Integer. Both bind to @Movimento and are compared with the table's MOVTO column,
        ' so SQL Server applies its usual implicit conversion rules to whichever side needs it.
        Try
            ' AFPAI07 is joined on CODEMP, CODFIRMA, ANO, MES and CHAPA, so section, function,
            ' bank and account data come from the A7 row of the same month as the A20 row. AFPAI09
            ' is joined only on CODEMP, CODFIRMA and CHAPA, so DIGITO, NOME, CPF, DTNASC and
            ' PensaoJudicial come from the employee record without any period filter, and the same
            ' record serves every month.
            Dim list As List(Of Liquidos) = banco.Query(Of Liquidos)("SELECT DISTINCT A20.CHAPA AS Codigo, " +
                                                     "A9.DIGITO, " +
                                                     "A9.NOME, " +
                                                     "A9.CPF, " +
                                                     "A9.DTNASC AS DataNascimento, " +
                                                     "A9.PensaoJudicial, " +
                                                     "A7.SECAO, " +
                                                     "A7.IDConvenios, " +
                                                     "A7.CGFUNCAO, " +
                                                     "A7.FUNCDESCR, " +
                                                     "A7.BCOPAGTO, " +
                                                     "A4.COD_BANCO, " +
                                                     "A4.FANTASIA, " +
                                                     "A4.Banco, " +
                                                     "A4.COD_AGENCIA, " +
                                                     "A4.AGENCIA, " +
                                                     "CONVERT(varchar(15),A4.CODBANCO) + ' - ' + B.NOME AS BancoDescricao, " +
                                                     "A7.NROCONTA, " +
                                                     "A7.VINCRAIS AS VinculoRais, " +
                                                     "A7.TipoConta, " +
                                                     "M.IDTipoCalculo, " +
                                                     "A20.ANO, " +
                                                     "A20.MES " +
                                                "FROM AFPAI20 A20 " +
                                                     "INNER JOIN AFPAI07 A7 ON " +
                                                         "A7.CODEMP = A20.CODEMP AND " +
                                                        "A7.CODFIRMA = A20.CODFIRMA AND " +
                                                        "A7.ANO = A20.ANO AND " +
                                                        "A7.MES = A20.MES AND " +
                                                        "A7.CHAPA = A20.CHAPA " +
                                                    "INNER JOIN AFPAI09 A9 ON " +
                                                        "A9.CODEMP = A7.CODEMP AND " +
                                                       "A9.CODFIRMA = A7.CODFIRMA AND " +
                                                       "A9.CHAPA = A7.CHAPA " +
                                                    "INNER JOIN Movimento M ON " +
                                                       "M.CodEmp = A20.CODEMP AND " +
                                                       "M.CodFirma = A20.CODFIRMA AND " +
                                                       "M.Ano = A20.ANO AND " +
                                                       "M.Mes = A20.MES AND " +
                                                       "M.Movto = A20.MOVTO AND " +
                                                       "M.IDTipoCalculo = " & IDTipoCalculo &
                                               " INNER JOIN AFPAI04 A4 ON " +
                                                       "A4.CODEMPRESA = A7.CODEMP AND " +
                                                       "A4.CODBANCO = A7.BCOPAGTO " +
                                                   "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON " +
                                                       "B.ID = A4.COD_BANCO " +
                                               "WHERE A20.CODEMP = @Empresa AND " +
                                                       "A20.CODFIRMA = @Firma AND " +
                                                       "A20.ANO = @Ano AND " +
                                                       "A20.MES = @Mes AND " +
                                                       "A20.MOVTO = @Movimento " + Sql +
                                               " ORDER BY A20.CHAPA ", New With {.empresa = Empresa, .firma = Firma, .ano = Ano, .mes = Mes, .Movimento = Movimento}).ToList
            ' One Liquidos per distinct employee row, ordered by CHAPA; empty when the movement
            ' has no A20 rows of the requested calculation type.
            Return list
        Catch ex As Exception
            ' Any failure propagates to the caller with its original stack trace.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Fetches one employee, matched by Codigo against A12.CHAPA, in the shape
    ''' VerificaTodosFuncionario returns for everyone. Unlike that function it takes no extra Sql
    ''' text and declares List(Of Liquidos) as its return type. A missing employee, or one dropped
    ''' by any INNER JOIN, gives an empty list. One CHAPA can still yield more than one row if a
    ''' joined table holds differing matches, for example two AFPAI09 rows for the same employee.
    ''' </summary>
    Public Function VerificaFuncionario(Codigo As String, Movimento As String, IDTipoCalculo As Integer) As List(Of Liquidos)
        ' Codigo is bound through @Codigo, while IDTipoCalculo is written into the text as digits;
        ' Empresa, Firma, Ano and Mes again come from outside the method, so they must already
        ' hold the wanted period before the call.
        Try
            ' The WHERE clause here is fixed: CHAPA = @Codigo comes before the MOVTO test, and
            ' only ORDER BY follows. With a single CHAPA the ordering does not change the order of
            ' the rows, but it keeps the statement parallel to the listing query.
            Dim list = banco.Query(Of Liquidos)("SELECT DISTINCT A12.CHAPA AS Codigo, " +
                                                     "A9.DIGITO, " +
                                                     "A9.NOME, " +
                                                     "A9.CPF, " +
                                                     "A9.DTNASC AS DataNascimento, " +
                                                     "A9.PensaoJudicial, " +
                                                     "A7.SECAO, " +
                                                     "A7.IDConvenios, " +
                                                     "A7.CGFUNCAO, " +
                                                     "A7.FUNCDESCR, " +
                                                     "A7.BCOPAGTO, " +
                                                     "A4.COD_BANCO, " +
                                                     "A4.FANTASIA, " +
                                                     "A4.Banco, " +
                                                     "A4.COD_AGENCIA, " +
                                                     "A4.AGENCIA, " +
                                                     "CONVERT(varchar(15),A4.CODBANCO) + ' - ' + B.NOME AS BancoDescricao, " +
                                                     "A7.NROCONTA, " +
                                                     "A7.VINCRAIS AS VinculoRais, " +
                                                     "A7.TipoConta, " +
                                                     "M.IDTipoCalculo, " +
                                                     "A12.ANO, " +
                                                     "A12.MES " +
                                                "FROM AFPAI12 A12 " +
                                                     "INNER JOIN AFPAI07 A7 ON " +
                                                         "A7.CODEMP = A12.CODEMP AND " +
                                                         "A7.CODFIRMA = A12.CODFIRMA AND " +
                                                         "A7.ANO = A12.ANO AND " +
                                                         "A7.MES = A12.MES AND " +
                                                         "A7.CHAPA = A12.CHAPA " +
                                                    "INNER JOIN AFPAI09 A9 ON " +
                                                         "A9.CODEMP = A7.CODEMP AND " +
                                                         "A9.CODFIRMA = A7.CODFIRMA AND " +
                                                         "A9.CHAPA = A7.CHAPA " +
                                                    "INNER JOIN Movimento M ON " +
                                                         "M.CodEmp = A12.CODEMP AND " +
                                                         "M.CodFirma = A12.CODFIRMA AND " +
                                                         "M.Ano = A12.ANO AND " +
                                                         "M.Mes = A12.MES AND " +
                                                         "M.Movto = A12.MOVTO AND " +
                                                         "M.IDTipoCalculo = " & IDTipoCalculo &
                                                  " INNER JOIN AFPAI04 A4 ON " +
                                                         "A4.CODEMPRESA = A7.CODEMP AND " +
                                                         "A4.CODBANCO = A7.BCOPAGTO " +
                                                     "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON " +
                                                         "B.ID = A4.COD_BANCO " +
                                                    "WHERE A12.CODEMP = @Empresa AND " +
                                                         "A12.CODFIRMA = @Firma AND " +
                                                         "A12.ANO = @Ano AND " +
                                                         "A12.MES = @Mes AND " +
                                                         "A12.CHAPA = @Codigo AND " +
                                                         "A12.MOVTO = @Movimento " +
                                                    "ORDER BY A12.CHAPA ", New With {.empresa = Empresa,
                                                                                            .firma = Firma,
                                                                                            .ano = Ano,
                                                                                            .mes = Mes,
                                                                                            .codigo = Codigo,
                                                                                            .Movimento = Movimento
                                                                                            }).ToList()
            ' Returns an empty list rather than Nothing when nothing matches, so callers can test
            ' Count.
            Return list
        Catch ex As Exception
            ' Errors are rethrown unchanged, as in every query method of this class.
            Throw
        End Try
    End Function
    Public Function VerificaFuncionario_13(Codigo As String, Movimento As String, IDTipoCalculo As Integer) As List(Of Liquidos)
        ' Binding works as in VerificaFuncionario; only IDTipoCalculo enters the SQL as literal
        ' text, and a preceding space in " INNER JOIN" keeps its digits apart from the next
        ' keyword.
        Try
            ' The Movimento join compares M.Movto with A16.MOVTO and M.IDTipoCalculo with the
            ' argument, so the same employee and movement give an empty list when asked for a
            ' different calculation type.
            Dim list = banco.Query(Of Liquidos)("SELECT DISTINCT A16.CHAPA AS Codigo, " +
                                                     "A9.DIGITO, " +
                                                     "A9.NOME, " +
                                                     "A9.CPF, " +
                                                     "A9.DTNASC AS DataNascimento, " +
                                                     "A9.PensaoJudicial, " +
                                                     "A7.SECAO, " +
                                                     "A7.IDConvenios, " +
                                                     "A7.CGFUNCAO, " +
                                                     "A7.FUNCDESCR, " +
                                                     "A7.BCOPAGTO, " +
                                                     "A4.COD_BANCO, " +
                                                     "A4.FANTASIA, " +
                                                     "A4.Banco, " +
                                                     "A4.COD_AGENCIA, " +
                                                     "A4.AGENCIA, " +
                                                     "CONVERT(varchar(15),A4.CODBANCO) + ' - ' + B.NOME AS BancoDescricao, " +
                                                     "A7.NROCONTA, " +
                                                     "A7.VINCRAIS AS VinculoRais, " +
                                                     "A7.TipoConta, " +
                                                     "M.IDTipoCalculo, " +
                                                     "A16.ANO, " +
                                                     "A16.MES " +
                                                "FROM AFPAI16 A16 " +
                                                     "INNER JOIN AFPAI07 A7 ON " +
                                                         "A7.CODEMP = A16.CODEMP AND " +
                                                        "A7.CODFIRMA = A16.CODFIRMA AND " +
                                                        "A7.ANO = A16.ANO AND " +
                                                        "A7.MES = A16.MES AND " +
                                                        "A7.CHAPA = A16.CHAPA " +
                                                    "INNER JOIN AFPAI09 A9 ON " +
                                                        "A9.CODEMP = A7.CODEMP AND " +
                                                       "A9.CODFIRMA = A7.CODFIRMA AND " +
                                                       "A9.CHAPA = A7.CHAPA " +
                                                   "INNER JOIN Movimento M ON " +
                                                        "M.CodEmp = A16.CODEMP AND " +
                                                        "M.CodFirma = A16.CODFIRMA AND " +
                                                        "M.Ano = A16.ANO AND " +
                                                        "M.Mes = A16.MES AND " +
                                                        "M.Movto = A16.MOVTO AND " +
                                                        "M.IDTipoCalculo = " & IDTipoCalculo &
                                               " INNER JOIN AFPAI04 A4 ON " +
                                                        "A4.CODEMPRESA = A7.CODEMP AND " +
                                                        "A4.CODBANCO = A7.BCOPAGTO " +
                                                    "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON " +
                                                        "B.ID = A4.COD_BANCO " +
                                               "WHERE A16.CODEMP = @Empresa AND " +
                                                        "A16.CODFIRMA = @Firma AND " +
                                                        "A16.ANO = @Ano AND " +
                                                        "A16.MES = @Mes AND " +
                                                        "A16.CHAPA = @Codigo AND " +
                                                        "A16.MOVTO = @Movimento " +
                                               "ORDER BY A16.CHAPA ", New With {.empresa = Empresa,
                                                                                .firma = Firma,
                                                                                .ano = Ano,
                                                                                .mes = Mes,
                                                                                .codigo = Codigo,
                                                                                .Movimento = Movimento
                                                                                }).ToList()
            ' Empty when the employee has no A16 rows in this period and movement, or when any
            ' joined table lacks a matching row.
            Return list
        Catch ex As Exception
            ' Rethrown with its original stack trace.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Single-employee lookup against AFPAI20, matching VerificaFuncionario and
    ''' VerificaFuncionario_13 apart from the table. VerificaTodosFuncionario_REC and
    ''' VerificaFuncionario_REC therefore return rows of the same shape, for a whole list or for one
    ''' CHAPA.
    ''' </summary>
    Public Function VerificaFuncionario_REC(Codigo As String, Movimento As String, IDTipoCalculo As Integer) As List(Of Liquidos)
        ' Codigo and Movimento arrive as strings and are bound as parameters; the year and month
        ' come from the outside Ano and Mes, not from this call.
        Try
            ' As in the other two lookups, the A7 join ties account and bank data to the same
            ' month, and the AFPAI04 join on CODEMPRESA and CODBANCO picks the bank row that
            ' matches the employee's BCOPAGTO.
            Dim list = banco.Query(Of Liquidos)("SELECT DISTINCT A20.CHAPA AS Codigo, " +
                                                     "A9.DIGITO, " +
                                                     "A9.NOME, " +
                                                     "A9.CPF, " +
                                                     "A9.DTNASC AS DataNascimento, " +
                                                     "A9.PensaoJudicial, " +
                                                     "A7.SECAO, " +
                                                     "A7.IDConvenios, " +
                                                     "A7.CGFUNCAO, " +
                                                     "A7.FUNCDESCR, " +
                                                     "A7.BCOPAGTO, " +
                                                     "A4.COD_BANCO, " +
                                                     "A4.FANTASIA, " +
                                                     "A4.Banco, " +
                                                     "A4.COD_AGENCIA, " +
                                                     "A4.AGENCIA, " +
                                                     "CONVERT(varchar(15),A4.CODBANCO) + ' - ' + B.NOME AS BancoDescricao, " +
                                                     "A7.NROCONTA, " +
                                                     "A7.VINCRAIS AS VinculoRais, " +
                                                     "A7.TipoConta, " +
                                                     "M.IDTipoCalculo, " +
                                                     "A20.ANO, " +
                                                     "A20.MES " +
                                                "FROM AFPAI20 A20 " +
                                                     "INNER JOIN AFPAI07 A7 ON " +
                                                         "A7.CODEMP = A20.CODEMP AND " +
                                                        "A7.CODFIRMA = A20.CODFIRMA AND " +
                                                        "A7.ANO = A20.ANO AND " +
                                                        "A7.MES = A20.MES AND " +
                                                        "A7.CHAPA = A20.CHAPA " +
                                                    "INNER JOIN AFPAI09 A9 ON " +
                                                        "A9.CODEMP = A7.CODEMP AND " +
                                                       "A9.CODFIRMA = A7.CODFIRMA AND " +
                                                       "A9.CHAPA = A7.CHAPA " +
                                                   "INNER JOIN Movimento M ON " +
                                                        "M.CodEmp = A20.CODEMP AND " +
                                                        "M.CodFirma = A20.CODFIRMA AND " +
                                                        "M.Ano = A20.ANO AND " +
                                                        "M.Mes = A20.MES AND " +
                                                        "M.Movto = A20.MOVTO AND " +
                                                        "M.IDTipoCalculo = " & IDTipoCalculo &
                                               " INNER JOIN AFPAI04 A4 ON " +
                                                        "A4.CODEMPRESA = A7.CODEMP AND " +
                                                        "A4.CODBANCO = A7.BCOPAGTO " +
                                                    "INNER JOIN [FolhaAuxiliar].[dbo].Bancos B ON " +
                                                        "B.ID = A4.COD_BANCO " +
                                               "WHERE A20.CODEMP = @Empresa AND " +
                                                        "A20.CODFIRMA = @Firma AND " +
                                                        "A20.ANO = @Ano AND " +
                                                        "A20.MES = @Mes AND " +
                                                        "A20.CHAPA = @Codigo AND " +
                                                        "A20.MOVTO = @Movimento " +
                                               "ORDER BY A20.CHAPA ", New With {.empresa = Empresa,
                                                                                .firma = Firma,
                                                                                .ano = Ano,
                                                                                .mes = Mes,
                                                                                .codigo = Codigo,
                                                                                .Movimento = Movimento
                                                                                }).ToList()
            ' One CHAPA normally yields a single Liquidos after DISTINCT; an empty list means the
            ' employee is absent from AFPAI20 for this movement or was dropped by a join.
            Return list
        Catch ex As Exception
            ' Failures are not handled here; they travel on to the caller.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Sums A12.VALVENDES for one employee, period and movement over entries whose CODVENDES is
    ''' below 500. DescontoMensal sums the entries from 500 upward, so the pair covers every row
    ''' with a non-NULL CODVENDES exactly once. Rows (100, 2000.00), (150, 300.00) and (600, 250.00)
    ''' give 2300.00 here and 250.00 from DescontoMensal. Ano is a parameter and shadows any outer
    ''' Ano, so the year comes from the caller, while Empresa, Firma and Mes come from outside the
    ''' method.
    ''' </summary>
    Public Function VencimentoMensal(codigo As String, Ano As Integer, Movimento As Integer, IDTipoCalculo As Integer) As Decimal
        ' IDTipoCalculo is concatenated as digits, and the next string starts with a space, so 1
        ' gives "M.IDTipoCalculo = 1 WHERE A12.CODEMP = ...". Movimento is an Integer here and is
        ' bound through @Movimento.
        Try
            ' The INNER JOIN to Movimento contributes no columns to the sum. It drops A12 rows
            ' whose movement lacks the requested IDTipoCalculo, and each A12 row is added once for
            ' every Movimento row it matches.
            Dim valor = banco.Query(Of Decimal)("SELECT ISNULL(SUM (A12.VALVENDES), 0) AS Vencimento " +
                                                            "FROM AFPAI12 A12 " +
                                                            "INNER JOIN Movimento M ON " +
                                                                "M.CodEmp = A12.CODEMP AND " +
                                                                "M.CodFirma = A12.CODFIRMA AND " +
                                                                "M.Ano = A12.ANO AND " +
                                                                "M.Mes = A12.MES AND " +
                                                                "M.Movto = A12.MOVTO AND " +
                                                                "M.IDTipoCalculo = " & IDTipoCalculo &
                                                            " WHERE A12.CODEMP = @Empresa AND " +
                                                                "A12.CODFIRMA = @Firma AND " +
                                                                "A12.ANO = @Ano AND " +
                                                                "A12.MES = @Mes AND " +
                                                                "A12.MOVTO = @Movimento AND " +
                                                                "A12.CHAPA = @Codigo AND " +
                                                                "A12.CODVENDES < 500",
                                                    New With {.Empresa = Empresa,
                                                          .Firma = Firma,
                                                          .Ano = Ano,
                                                          .Mes = Mes,
                                                          .Movimento = Movimento,
                                                          .codigo = codigo
                                                          }).SingleOrDefault
            ' A SUM without GROUP BY always returns exactly one row, and ISNULL turns the NULL of
            ' an empty set into 0. SingleOrDefault therefore always sees one value, and an
            ' employee with no qualifying entries yields 0 rather than an exception.
            Return valor
        Catch ex As Exception
            ' Rethrows the original exception, so a connection failure is never mistaken for a
            ' zero total.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Same aggregation as VencimentoMensal over AFPAI12, but over the entries with CODVENDES of
    ''' 500 or more. The local named vencimentoMensal holds this second total. Calling both
    ''' functions with the same arguments splits the employee's movement in two, and their sum
    ''' equals the total over all entries with a non-NULL CODVENDES.
    ''' </summary>
    Public Function DescontoMensal(codigo As String, Ano As Integer, Movimento As Integer, IDTipoCalculo As Integer) As Decimal
        ' Binding matches VencimentoMensal: Ano and Movimento from the arguments, Empresa, Firma
        ' and Mes from outside, and IDTipoCalculo as literal digits in the ON clause.
        Try
            ' The boundary belongs to this function because of >=, so an entry with CODVENDES
            ' exactly 500 is added here and never in VencimentoMensal.
            Dim vencimentoMensal = banco.Query(Of Decimal)("SELECT ISNULL(SUM (A12.VALVENDES), 0) AS Vencimento " +
                                                            "FROM AFPAI12 A12 " +
                                                            "INNER JOIN Movimento M ON " +
                                                                "M.CodEmp = A12.CODEMP AND " +
                                                                "M.CodFirma = A12.CODFIRMA AND " +
                                                                "M.Ano = A12.ANO AND " +
                                                                "M.Mes = A12.MES AND " +
                                                                "M.Movto = A12.MOVTO AND " +
                                                                "M.IDTipoCalculo = " & IDTipoCalculo &
                                                            " WHERE A12.CODEMP = @Empresa AND " +
                                                                "A12.CODFIRMA = @Firma AND " +
                                                                "A12.ANO = @Ano AND " +
                                                                "A12.MES = @Mes AND " +
                                                                "A12.MOVTO = @Movimento AND " +
                                                                "A12.CHAPA = @Codigo AND " +
                                                                "A12.CODVENDES >= 500",
                                                    New With {.Empresa = Empresa,
                                                          .Firma = Firma,
                                                          .Ano = Ano,
                                                          .Mes = Mes,
                                                          .Movimento = Movimento,
                                                          .codigo = codigo
                                                          }).SingleOrDefault
            ' Returns 0 when the employee has no entries at or above 500, since ISNULL replaces
            ' the NULL sum.
            Return vencimentoMensal
        Catch ex As Exception
            ' Errors surface to the caller instead of producing a default total.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 counterpart of VencimentoMensal: sums A16.VALVENDES over the employee's entries with
    ''' CODVENDES below 500, for the given year, the outside Mes and the given movement, counting
    ''' only movements of the requested calculation type.
    ''' </summary>
    Public Function Vencimento13(codigo As String, Ano As Integer, Movimento As Integer, IDTipoCalculo As Integer) As Decimal
        ' Only the year comes from the Ano argument; the month is the outside Mes, so callers set
        ' that before asking for a total.
        Try
            ' ISNULL(SUM(...), 0) keeps the result a single 0 when the employee has no A16 rows in
            ' the movement, so callers can add it directly to other totals.
            Dim vencimentoMensal = banco.Query(Of Decimal)("SELECT ISNULL(SUM (A16.VALVENDES), 0) AS Vencimento " +
                                                            "FROM AFPAI16 A16 " +
                                                            "INNER JOIN Movimento M ON " +
                                                                "M.CodEmp = A16.CODEMP AND " +
                                                                "M.CodFirma = A16.CODFIRMA AND " +
                                                                "M.Ano = A16.ANO AND " +
                                                                "M.Mes = A16.MES AND " +
                                                                "M.Movto = A16.MOVTO AND " +
                                                                "M.IDTipoCalculo = " & IDTipoCalculo &
                                                            " WHERE A16.CODEMP = @Empresa AND " +
                                                                "A16.CODFIRMA = @Firma AND " +
                                                                "A16.ANO = @Ano AND " +
                                                                "A16.MES = @Mes AND " +
                                                                "A16.MOVTO = @Movimento AND " +
                                                                "A16.CHAPA = @Codigo AND " +
                                                                "A16.CODVENDES < 500",
                                                    New With {.Empresa = Empresa,
                                                          .Firma = Firma,
                                                          .Ano = Ano,
                                                          .Mes = Mes,
                                                          .Movimento = Movimento,
                                                          .codigo = codigo
                                                          }).SingleOrDefault
            ' Returns the below-500 total for AFPAI16, or 0 when no entry qualifies.
            Return vencimentoMensal
        Catch ex As Exception
            ' Rethrown unchanged.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Pairs with Vencimento13 over AFPAI16, summing entries whose CODVENDES is 500 or more; an
    ''' entry at exactly 500 counts here and not in Vencimento13, so together they never count a row
    ''' twice.
    ''' </summary>
    Public Function Desconto13(codigo As String, Ano As Integer, Movimento As Integer, IDTipoCalculo As Integer) As Decimal
        ' Parameters are bound the same way as in Vencimento13, so both calls read the same
        ' employee, period and movement.
        Try
            ' The only difference from Vencimento13 is the comparison on CODVENDES; the Movimento
            ' join and the WHERE filters are identical.
            Dim vencimentoMensal = banco.Query(Of Decimal)("SELECT ISNULL(SUM (A16.VALVENDES), 0) AS Vencimento " +
                                                            "FROM AFPAI16 A16 " +
                                                            "INNER JOIN Movimento M ON " +
                                                                "M.CodEmp = A16.CODEMP AND " +
                                                                "M.CodFirma = A16.CODFIRMA AND " +
                                                                "M.Ano = A16.ANO AND " +
                                                                "M.Mes = A16.MES AND " +
                                                                "M.Movto = A16.MOVTO AND " +
                                                                "M.IDTipoCalculo = " & IDTipoCalculo &
                                                            " WHERE A16.CODEMP = @Empresa AND " +
                                                                "A16.CODFIRMA = @Firma AND " +
                                                                "A16.ANO = @Ano AND " +
                                                                "A16.MES = @Mes AND " +
                                                                "A16.MOVTO = @Movimento AND " +
                                                                "A16.CHAPA = @Codigo AND " +
                                                                "A16.CODVENDES >= 500",
                                                    New With {.Empresa = Empresa,
                                                          .Firma = Firma,
                                                          .Ano = Ano,
                                                          .Mes = Mes,
                                                          .Movimento = Movimento,
                                                          .codigo = codigo
                                                          }).SingleOrDefault
            ' Always one decimal: the at-or-above-500 total, or 0.
            Return vencimentoMensal
        Catch ex As Exception
            ' Rethrown with its original stack trace.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' AFPAI20 version of the below-500 total, following VencimentoMensal and Vencimento13 apart
    ''' from the table and alias; with DescontoRescisao it splits the employee's AFPAI20 entries for
    ''' the movement in two.
    ''' </summary>
    Public Function VencimentoRescisao(codigo As String, Ano As Integer, Movimento As Integer, IDTipoCalculo As Integer) As Decimal
        ' Ano and Movimento come from the arguments, and Mes, Empresa and Firma from outside the
        ' method.
        Try
            ' The aggregate returns exactly one row, and ISNULL makes it 0 when nothing matches,
            ' so SingleOrDefault never meets an empty or multi-row result.
            Dim vencimentoMensal = banco.Query(Of Decimal)("SELECT ISNULL(SUM (A20.VALVENDES), 0) AS Vencimento " +
                                                            "FROM AFPAI20 A20 " +
                                                            "INNER JOIN Movimento M ON " +
                                                                "M.CodEmp = A20.CODEMP AND " +
                                                                "M.CodFirma = A20.CODFIRMA AND " +
                                                                "M.Ano = A20.ANO AND " +
                                                                "M.Mes = A20.MES AND " +
                                                                "M.Movto = A20.MOVTO AND " +
                                                                "M.IDTipoCalculo = " & IDTipoCalculo &
                                                            " WHERE A20.CODEMP = @Empresa AND " +
                                                                "A20.CODFIRMA = @Firma AND " +
                                                                "A20.ANO = @Ano AND " +
                                                                "A20.MES = @Mes AND " +
                                                                "A20.MOVTO = @Movimento AND " +
                                                                "A20.CHAPA = @Codigo AND " +
                                                                "A20.CODVENDES < 500",
                                                    New With {.Empresa = Empresa,
                                                          .Firma = Firma,
                                                          .Ano = Ano,
                                                          .Mes = Mes,
                                                          .Movimento = Movimento,
                                                          .codigo = codigo
                                                          }).SingleOrDefault
            ' Returns the summed VALVENDES of entries with CODVENDES below 500, or 0.
            Return vencimentoMensal
        Catch ex As Exception
            ' Any database error reaches the caller unchanged.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' AFPAI20 counterpart of DescontoMensal and Desconto13: sums VALVENDES where CODVENDES is 500
    ''' or more, so CODVENDES 500 lands here and not in VencimentoRescisao.
    ''' </summary>
    Public Function DescontoRescisao(codigo As String, Ano As Integer, Movimento As Integer, IDTipoCalculo As Integer) As Decimal
        ' Bound like VencimentoRescisao, so both calls read the same employee, period, movement
        ' and calculation type.
        Try
            ' Only movements whose Movimento row carries the given IDTipoCalculo contribute, and
            ' rows with a NULL CODVENDES fall outside both this total and VencimentoRescisao.
            Dim vencimentoMensal = banco.Query(Of Decimal)("SELECT ISNULL(SUM (A20.VALVENDES), 0) AS Vencimento " +
                                                            "FROM AFPAI20 A20 " +
                                                            "INNER JOIN Movimento M ON " +
                                                                "M.CodEmp = A20.CODEMP AND " +
                                                                "M.CodFirma = A20.CODFIRMA AND " +
                                                                "M.Ano = A20.ANO AND " +
                                                                "M.Mes = A20.MES AND " +
                                                                "M.Movto = A20.MOVTO AND " +
                                                                "M.IDTipoCalculo = " & IDTipoCalculo &
                                                            " WHERE A20.CODEMP = @Empresa AND " +
                                                                "A20.CODFIRMA = @Firma AND " +
                                                                "A20.ANO = @Ano AND " +
                                                                "A20.MES = @Mes AND " +
                                                                "A20.MOVTO = @Movimento AND " +
                                                                "A20.CHAPA = @Codigo AND " +
                                                                "A20.CODVENDES >= 500",
                                                    New With {.Empresa = Empresa,
                                                          .Firma = Firma,
                                                          .Ano = Ano,
                                                          .Mes = Mes,
                                                          .Movimento = Movimento,
                                                          .codigo = codigo
                                                          }).SingleOrDefault
            ' Yields 0 when no entry reaches 500, thanks to ISNULL around the SUM.
            Return vencimentoMensal
        Catch ex As Exception
            ' Rethrown, leaving error reporting to the caller.
            Throw
        End Try
    End Function

End Class

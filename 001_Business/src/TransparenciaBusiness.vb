Imports Dapper

''' <summary>
''' Holds the data-access queries behind a transparency report built from payroll tables, plus
''' storage of one saved report-settings row per company and firm. Nearly every query takes Empresa,
''' Firma, Ano, Mes and Movimento from [Shared], so those values must be set before a call or the
''' query silently targets another period. Methods with 13 in the name read AFPAI16 and their
''' counterparts read AFPAI12, with otherwise matching filters. Each method catches its own
''' exceptions and reports failure through its return value (Nothing, 0 or False) instead of
''' throwing.
''' </summary>
Public Class TransparenciaBusiness
    Inherits Connection

#Region "Select's"

    ''' <summary>
    ''' Builds the fixed list of employment-type options in memory, with no database access. Codigo
    ''' runs 1 to 7 in the order added, so any code that stores or compares the chosen Codigo
    ''' depends on this numbering; add new options at the end rather than renumbering.
    ''' </summary>
    Public Function AlimentaFormaProvimento() As List(Of ComboBox)

        Try

            Dim list As New List(Of ComboBox)

            list.Add(New ComboBox With {.Codigo = 1, .Descricao = "Todos"})
            list.Add(New ComboBox With {.Codigo = 2, .Descricao = "Efetivo"})
            list.Add(New ComboBox With {.Codigo = 3, .Descricao = "Temporário"})
            list.Add(New ComboBox With {.Codigo = 4, .Descricao = "Comissionado"})
            list.Add(New ComboBox With {.Codigo = 5, .Descricao = "Aposentado/Pensionista"})
            list.Add(New ComboBox With {.Codigo = 6, .Descricao = "Eletivo"})
            list.Add(New ComboBox With {.Codigo = 7, .Descricao = "Estagiário"})

            Return list

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Lists every employee in AFPAI16 for the current [Shared] company, firm, year, month and
    ''' Movimento, with contact and job columns. The caller's Sql text narrows or orders the result.
    ''' </summary>
    Public Function VerificaTodosFuncionario13_Resumida(ByVal Sql As String) As List(Of Transparencia)

        Try

            ' DISTINCT collapses the one-row-per-item shape of AFPAI16 to one row per CHAPA, since
            ' no item columns are selected. AFPAI07 and AFPAI02 are matched on the same year and
            ' month, but AFPAI09 only on company, firm and CHAPA, so a CHAPA with several AFPAI09
            ' rows yields several rows. The three ISNULL calls turn a missing LocalTrabalho,
            ' RHControle or RHResp into 0. Sql is pasted after the MOVTO condition with one space
            ' between them, so it must be empty or begin with a clause that can follow a WHERE
            ' condition, such as AND ... or ORDER BY ....
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A16.CHAPA AS Codigo, A16.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.ENDERECO, A9.BAIRRO, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO AS DataDemissao, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento " & Sql,
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Ano = [Shared].Ano,
                                                                               Key .Mes = [Shared].Mes,
                                                                               Key .Movimento = [Shared].Movimento}).ToList

            Return retorno

        Catch ex As Exception
            ' Any error, including bad SQL in the appended Sql text, ends here, so the caller gets
            ' Nothing and not an empty list.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' AFPAI12 counterpart of VerificaTodosFuncionario13_Resumida, with the same columns, filters
    ''' and rules for the appended Sql text. It has no As clause, so callers receive the List(Of
    ''' Transparencia) typed as Object.
    ''' </summary>
    Public Function VerificaTodosFuncionario_Resumida(ByVal Sql As String)

        Try

            ' Matches the AFPAI16 query column for column. Only the source table and its alias
            ' change, so edits to one query usually belong in both.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A12.CHAPA AS Codigo, A12.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.ENDERECO, A9.BAIRRO, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO AS DataDemissao, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento " & Sql,
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Ano = [Shared].Ano,
                                                                               Key .Mes = [Shared].Mes,
                                                                               Key .Movimento = [Shared].Movimento}).ToList

            Return retorno

        Catch ex As Exception
            ' On failure the caller gets Nothing, which it must check before using the result as a
            ' list.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Loads the summary row for one employee (Codigo compared with CHAPA) in a period the caller
    ''' chooses. Ano and Mes come from the parameters rather than [Shared], while company, firm and
    ''' Movimento still come from [Shared].
    ''' </summary>
    Public Function VerificaFuncionario13_Resumida(ByVal Codigo As String,
                                                   ByVal Ano As Integer,
                                                   ByVal Mes As Integer) As List(Of Transparencia)

        Try

            ' Unlike the all-employee summary query, this one does not select A7.SECAO, so Secao
            ' stays at its default on the returned objects. An unknown Codigo gives an empty list;
            ' only an error gives Nothing.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A16.CHAPA AS Codigo, A16.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.ENDERECO, A9.BAIRRO, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A7.CGFUNCAO, A7.FUNCDESCR, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO AS DataDemissao, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.ANO = @Ano AND A16.MES = @Mes ",
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Movimento = [Shared].Movimento,
                                                                               Key .Codigo = Codigo,
                                                                               Key .Ano = Ano,
                                                                               Key .Mes = Mes}).ToList

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' AFPAI12 version of VerificaFuncionario13_Resumida, with the same parameter rules. Ano and
    ''' Mes are the caller's, while the rest of the scope comes from [Shared].
    ''' </summary>
    Public Function VerificaFuncionario_Resumida(ByVal Codigo As String,
                                                 ByVal Ano As Integer,
                                                 ByVal Mes As Integer) As List(Of Transparencia)

        Try

            ' Also leaves out A7.SECAO, so this single-employee summary differs from the
            ' all-employee one in that column alone.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A12.CHAPA AS Codigo, A12.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.ENDERECO, A9.BAIRRO, A9.CIDADE, A9.UF, A9.CEP, A9.EXT_CEP, A9.DDD, A9.TELEFONE, A7.CGFUNCAO, A7.FUNCDESCR, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO AS DataDemissao, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.ANO = @Ano AND A12.MES = @Mes ",
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Movimento = [Shared].Movimento,
                                                                               Key .Codigo = Codigo,
                                                                               Key .Ano = Ano,
                                                                               Key .Mes = Mes}).ToList

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the AFPAI16 item lines (code, description, hours, value and CODTAB from AFPAI03) for
    ''' one employee and period as List(Of ConsultaCalculo). When filtroItem is True, only the item
    ''' codes in contarTodos entries whose Codigo equals codigo are returned. Otherwise every line
    ''' for the employee is returned, sorted by item code.
    ''' </summary>
    Public Function VerificaItemCalculo_13(ByVal codigo As String,
                                           ByVal Ano As Integer,
                                           ByVal Mes As Integer,
                                           ByVal contarTodos As List(Of Transparencia),
                                           ByVal filtroItem As Boolean)

        Try

            ' contarTodos is read only in this branch, so callers may pass Nothing when filtroItem
            ' is False. If it is Nothing here, Where throws, the Catch runs and the method returns
            ' Nothing.
            If filtroItem = True Then

                ' The text ends with an open IN ( and is finished by the loop below, so it cannot
                ' run as it stands.
                Dim sql As String = "SELECT DISTINCT A16.CHAPA AS CODIGO, A16.Codfirma AS Firma, A16.CODVENDES AS Item, A3.desres AS Descricao, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.ANO, A16.MES, A3.CODTAB FROM AFPAI16 AS A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.movto = @Movimento AND A16.CODVENDES IN ("

                ' Each matching entry adds one item code. Duplicate codes in contarTodos repeat
                ' inside IN, which SQL accepts without changing the result.
                Dim teste As List(Of Transparencia) = contarTodos.Where(Function(x) x.Codigo = codigo).ToList
                ' Returning an empty list here avoids sending IN () with nothing inside, which SQL
                ' Server would reject. It also means "no selected items" gives an empty list, not
                ' Nothing.
                If teste.Count = 0 Then Return New List(Of ConsultaCalculo)

                ' Joins the Item values with commas and no comma after the last one. For example,
                ' Items 10, 25 and 30 produce IN (10,25,30). Item is written as text through
                ' ToString, so the list holds plain literals, not parameters.
                For i = 0 To teste.Count - 1

                    If i = teste.Count - 1 Then
                        sql = sql & teste(i).Item.ToString
                    Else
                        sql = sql & teste(i).Item.ToString & ","
                    End If

                Next

                ' Closes the IN list and sorts by item code, so rows come back in the same order
                ' as in the unfiltered branch.
                sql = sql & ") ORDER BY A16.CODVENDES"

                ' Period and employee still go in as Dapper parameters. Only the item codes were
                ' written into the text.
                Dim retorno2 As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)(sql, New With {Key .Empresa = [Shared].Empresa,
                                                                                                           Key .Firma = [Shared].Firma,
                                                                                                           Key .Ano = Ano,
                                                                                                           Key .Mes = Mes,
                                                                                                           Key .Movimento = [Shared].Movimento,
                                                                                                           Key .Codigo = codigo}).ToList
                Return retorno2

            End If

            ' This branch has no DISTINCT, unlike the filtered one above, so two identical AFPAI16
            ' lines both appear here but collapse to one when filtered.
            Dim retorno As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A16.CHAPA AS CODIGO, A16.Codfirma AS Firma, A16.CODVENDES AS Item, A3.desres AS Descricao, A16.HVENDES AS Horas, A16.VALVENDES AS Valor, A16.ANO, A16.MES, A3.CODTAB FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento ORDER BY A16.CODVENDES ",
                                                                                New With {Key .Empresa = [Shared].Empresa,
                                                                                           Key .Firma = [Shared].Firma,
                                                                                           Key .Ano = Ano,
                                                                                           Key .Mes = Mes,
                                                                                           Key .Movimento = [Shared].Movimento,
                                                                                           Key .Codigo = codigo}).ToList
            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' AFPAI12 version of VerificaItemCalculo_13, with the same filtroItem rules, the same
    ''' empty-list shortcut and the same comma-joined IN list.
    ''' </summary>
    Public Function VerificaItemCalculo(ByVal codigo As String,
                                        ByVal Ano As Integer,
                                        ByVal Mes As Integer,
                                        ByVal contarTodos As List(Of Transparencia),
                                        ByVal filtroItem As Boolean)

        Try

            ' As in the AFPAI16 version, contarTodos is read only when filtroItem is True.
            If filtroItem = True Then

                ' Neither branch of this method uses DISTINCT, so the filtered result can hold
                ' repeated lines where the AFPAI16 version would collapse them.
                Dim sql As String = "SELECT A12.CHAPA AS CODIGO, A12.Codfirma AS Firma, A12.CODVENDES AS Item, A3.desres AS Descricao, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.ANO, A12.MES, A3.CODTAB FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento AND A12.CODVENDES IN ("

                Dim teste As List(Of Transparencia) = Nothing
                ' Keeps only the entries for this employee. Their Item values become the IN list.
                teste = contarTodos.Where(Function(x) x.Codigo = codigo).ToList
                ' An employee with no selected items gets an empty list and no query is run, which
                ' also avoids an invalid empty IN ().
                If teste.Count = 0 Then Return New List(Of ConsultaCalculo)

                ' Same joining rule as the AFPAI16 version: a comma after every Item except the
                ' last, so a single Item 7 gives IN (7).
                For i = 0 To teste.Count - 1

                    If i = teste.Count - 1 Then
                        sql = sql & teste(i).Item.ToString
                    Else
                        sql = sql & teste(i).Item.ToString & ","
                    End If

                Next

                sql = sql & ") ORDER BY A12.CODVENDES"

                ' Binds Ano and Mes from the arguments, not from [Shared]. Company, firm and
                ' Movimento still come from [Shared].
                Dim retorno As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)(sql,
                                                                                           New With {Key .Empresa = [Shared].Empresa,
                                                                                                     Key .Firma = [Shared].Firma,
                                                                                                     Key .Ano = Ano,
                                                                                                     Key .Mes = Mes,
                                                                                                     Key .Movimento = [Shared].Movimento,
                                                                                                     Key .Codigo = codigo}).ToList
                Return retorno

            End If

            ' Unfiltered path: every item line of the employee for the period, ordered by
            ' CODVENDES.
            Dim retorno2 As List(Of ConsultaCalculo) = banco.Query(Of ConsultaCalculo)("SELECT A12.CHAPA AS CODIGO, A12.Codfirma AS Firma, A12.CODVENDES AS Item, A3.desres AS Descricao, A12.HVENDES AS Horas, A12.VALVENDES AS Valor, A12.ANO, A12.MES, A3.CODTAB FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento ORDER BY A12.CODVENDES",
                                                                                        New With {Key .Empresa = [Shared].Empresa,
                                                                                                  Key .Firma = [Shared].Firma,
                                                                                                  Key .Ano = Ano,
                                                                                                  Key .Mes = Mes,
                                                                                                  Key .Movimento = [Shared].Movimento,
                                                                                                  Key .Codigo = codigo}).ToList
            Return retorno2

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Full-detail list of every employee in AFPAI16 for the [Shared] period and Movimento. It adds
    ''' personal, salary, admission, working-hours and commission columns to the summary query, and
    ''' the caller's Sql text is appended in the same way.
    ''' </summary>
    Public Function VerificaTodosFuncionario_13(ByVal Sql As String) As List(Of Transparencia)

        Try

            ' A7.DTDEMISSAO has no alias here, unlike the summary queries where it becomes
            ' DataDemissao, so it fills a property named DTDEMISSAO. Renaming either column
            ' changes which Transparencia property receives the dismissal date. FXSAL, DTNASC,
            ' DTAADMISSAO and JOresp are aliased to FaixaSalarial, DataNascimento, DataAdmissao
            ' and Jornada, and Dapper relies on those names to fill the properties.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A16.CHAPA AS Codigo, A16.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A7.FXSAL AS FaixaSalarial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.VINCRAIS, A7.DTAADMISSAO AS DataAdmissao, A7.JOresp AS Jornada, A7.FxSal_fc_Calc, A7.FXSALFuncaoComissao, A7.DescricaoFComissao, A7.FuncaoComissao, A7.TipSal, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento " & Sql,
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Ano = [Shared].Ano,
                                                                               Key .Mes = [Shared].Mes,
                                                                               Key .Movimento = [Shared].Movimento}).ToList

            Return retorno

        Catch ex As Exception
            ' Errors, including errors from the appended Sql text, give Nothing rather than an
            ' empty list.
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' AFPAI12 version of VerificaTodosFuncionario_13, with the same columns and rules for the
    ''' appended Sql text. With no As clause the list reaches callers as Object.
    ''' </summary>
    Public Function VerificaTodosFuncionario(ByVal Sql As String)

        Try

            ' Column for column the same as the AFPAI16 query, including the unaliased DTDEMISSAO,
            ' so edits usually belong in both.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A12.CHAPA AS Codigo, A12.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A7.FXSAL AS FaixaSalarial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.VINCRAIS, A7.DTAADMISSAO AS DataAdmissao, A7.JOresp AS Jornada, A7.FxSal_fc_Calc, A7.FXSALFuncaoComissao, A7.DescricaoFComissao, A7.FuncaoComissao, A7.TipSal, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento " & Sql,
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Ano = [Shared].Ano,
                                                                               Key .Mes = [Shared].Mes,
                                                                               Key .Movimento = [Shared].Movimento}).ToList

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Full-detail row for one employee of AFPAI16 in a period the caller chooses. Ano and Mes come
    ''' from the parameters, and the other filters come from [Shared].
    ''' </summary>
    Public Function VerificaFuncionario_13(ByVal Codigo As String,
                                           ByVal Ano As Integer,
                                           ByVal Mes As Integer) As List(Of Transparencia)

        Try

            ' Also selects A9.PensaoJudicial, which the all-employee detail query does not. Only
            ' the single-employee results carry that flag.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A16.CHAPA AS Codigo, A16.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A7.FXSAL AS FaixaSalarial, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.VINCRAIS, A7.DTAADMISSAO AS DataAdmissao, A7.JOresp AS Jornada, A7.FxSal_fc_Calc, A7.FXSALFuncaoComissao, A7.DescricaoFComissao, A7.FuncaoComissao, A7.TipSal, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO, A16.ANO, A16.MES FROM AFPAI16 A16 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A16.CODEMP AND A7.CODFIRMA = A16.CODFIRMA AND A7.ANO = A16.ANO AND A7.MES = A16.MES AND A7.CHAPA = A16.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.ANO = @Ano AND A16.MES = @Mes ",
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Movimento = [Shared].Movimento,
                                                                               Key .Codigo = Codigo,
                                                                               Key .Ano = Ano,
                                                                               Key .Mes = Mes}).ToList

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' AFPAI12 version of VerificaFuncionario_13, with the same parameter handling. The result
    ''' includes PensaoJudicial.
    ''' </summary>
    Public Function VerificaFuncionario(ByVal Codigo As String,
                                        ByVal Ano As Integer,
                                        ByVal Mes As Integer) As List(Of Transparencia)

        Try

            ' Same columns as the AFPAI16 single-employee query, with PensaoJudicial included. An
            ' empty list means no row matched; Nothing means the query failed.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A12.CHAPA AS Codigo, A12.Codfirma AS Firma, A2.CODFIRMA, A9.DIGITO, A9.NOME, A9.CPF, A9.DTNASC AS DataNascimento, A7.FXSAL AS FaixaSalarial, A9.PensaoJudicial, A7.SECAO, A7.CGFUNCAO, A7.FUNCDESCR, A7.VINCRAIS, A7.DTAADMISSAO AS DataAdmissao, A7.JOresp AS Jornada, A7.FxSal_fc_Calc, A7.FXSALFuncaoComissao, A7.DescricaoFComissao, A7.FuncaoComissao, A7.TipSal, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTDEMISSAO, A12.ANO, A12.MES FROM AFPAI12 A12 INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A9.CHAPA = A7.CHAPA WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.ANO = @Ano AND A12.MES = @Mes ",
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                               Key .Firma = [Shared].Firma,
                                                                               Key .Movimento = [Shared].Movimento,
                                                                               Key .Codigo = Codigo,
                                                                               Key .Ano = Ano,
                                                                               Key .Mes = Mes}).ToList

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds the employee list for one firm (CodFirma) in the [Shared] year and month, starting
    ''' from AFPAI07 rather than from a payroll table. An employee is therefore listed even with no
    ''' AFPAI12 or AFPAI16 lines, and Movimento plays no part.
    ''' </summary>
    Public Function GeraFuncionario(ByVal CodFirma As Integer) As List(Of Transparencia)
        Try

            ' Two filters decide who appears. First, an employee whose A9.PENSAOJUDICIAL is 'S' is
            ' kept only when GERARTRANSPARENCIA = 1, while NULL or any other value always passes.
            ' Second, an employee whose ATIVID is 1 is kept only when the year and two-digit month
            ' of DTDEMISSAO match [Shared].Ano followed by [Shared].Mes padded to two digits
            ' (month 3 becomes "03"); all other ATIVID values pass. When ATIVID is 1 but
            ' DTDEMISSAO is NULL, the built text is NULL under default settings, so that employee
            ' drops out. The year and month are written into the SQL text, while firm, year and
            ' month also go in as parameters for the joins.
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A7.CHAPA AS Codigo, A2.CODFIRMA, A9.NOME, A7.FXSAL AS FaixaSalarial, A7.TIPMOVTO, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTAADMISSAO AS DataAdmissao, A7.TIPSAL, A7.JORESP, A7.SECAO, A7.FuncaoConfianca, A7.FuncaoComissao, A7.DescricaoFComissao, A7.CGFUNCAO, A7.FuncDescr, A6.CODFUN, A6.DESCRICAO, A6.PROVIMENTO, A6.HORAS_MEN AS HorasMensais, A1.HMES AS CargaHoraria, A1.NOMEMP AS NomeEmpresa FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP AND A1.ANO = A7.ANO AND A1.MES = A7.MES INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND (( A9.PENSAOJUDICIAL IS NULL OR A9.PENSAOJUDICIAL <> 'S' ) OR ( A9.PENSAOJUDICIAL = 'S' AND A9.GERARTRANSPARENCIA = 1 )) AND ( A7.ATIVID <> 1 OR ( A7.ATIVID = 1 AND CONVERT ( nvarchar (4), YEAR (A7.DTDEMISSAO)) + RIGHT ( '00' + CONVERT ( nvarchar (2), MONTH (A7.DTDEMISSAO)), 2 ) = " & [Shared].Ano & [Shared].Mes.ToString.PadLeft(2, "0"c) & " )) ORDER BY A7.CHAPA ",
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                              Key .Firma = CodFirma,
                                                                              Key .Ano = [Shared].Ano,
                                                                              Key .Mes = [Shared].Mes}).ToList

            ' Rows come back ordered by CHAPA. DISTINCT removes duplicates only when every
            ' selected column matches.
            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same eligibility rules as GeraFuncionario, narrowed to one CHAPA (an Integer here). It also
    ''' returns FxSalFuncaoComissao and fxsal_fc_calc, the latter mapped to CalculaComissionada.
    ''' </summary>
    Public Function VerificaGeraFuncionario(ByVal codigo As Integer, ByVal CodFirma As Integer) As List(Of Transparencia)
        Try

            ' The pension and dismissal-month filters must stay in step with GeraFuncionario;
            ' otherwise an employee listed there could return an empty list here. The dismissal
            ' year and month are again written into the text from [Shared].
            Dim retorno As List(Of Transparencia) = banco.Query(Of Transparencia)("SELECT DISTINCT A7.CHAPA AS Codigo, A2.CODFIRMA, A9.NOME, A7.FXSAL AS FaixaSalarial, A7.TIPMOVTO, ISNULL(A7.LocalTrabalho, 0) AS LocalTrabalho, ISNULL(A7.RHControle, 0) AS RHControle, ISNULL(A7.RHResp, 0) AS RHResponsavel, A7.ATIVID, A7.DTAADMISSAO AS DataAdmissao, A7.TIPSAL, A7.JORESP, A7.SECAO, A7.FuncaoConfianca, A7.FuncaoComissao, A7.FxSalFuncaoComissao, A7.fxsal_fc_calc as CalculaComissionada, A7.DescricaoFComissao, A7.CGFUNCAO, A7.FuncDescr, A6.CODFUN, A6.DESCRICAO, A6.PROVIMENTO, A6.HORAS_MEN AS HorasMensais, A1.HMES AS CargaHoraria, A1.NOMEMP AS NomeEmpresa FROM AFPAI07 A7 INNER JOIN AFPAI09 A9 ON A9.CODEMP = A7.CODEMP AND A9.CODFIRMA = A7.CODFIRMA AND A7.CHAPA = A9.CHAPA INNER JOIN AFPAI06 A6 ON A6.CODEMP = A7.CODEMP AND A6.CODFIRMA = A7.CODFIRMA AND A6.ANO = A7.ANO AND A6.MES = A7.MES AND A6.CODFUN = A7.CGFUNCAO INNER JOIN AFPAI01 A1 ON A1.CODEMP = A7.CODEMP AND A1.ANO = A7.ANO AND A1.MES = A7.MES INNER JOIN AFPAI02 A2 ON A2.CODEMP = A7.CODEMP AND A2.CODFIRMA = A7.CODFIRMA AND A2.ANO = A7.ANO AND A2.MES = A7.MES WHERE A7.CODEMP = @Empresa AND A7.CODFIRMA = @Firma AND A7.ANO = @Ano AND A7.MES = @Mes AND A7.CHAPA = @Codigo AND (( A9.PENSAOJUDICIAL IS NULL OR A9.PENSAOJUDICIAL <> 'S' ) OR ( A9.PENSAOJUDICIAL = 'S' AND A9.GERARTRANSPARENCIA = 1 )) AND ( A7.ATIVID <> 1 OR ( A7.ATIVID = 1 AND CONVERT ( nvarchar (4), YEAR (A7.DTDEMISSAO)) + RIGHT ( '00' + CONVERT ( nvarchar (2), MONTH (A7.DTDEMISSAO)), 2 ) = " & [Shared].Ano & [Shared].Mes.ToString.PadLeft(2, "0"c) & " )) ORDER BY A7.CHAPA ",
                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                              Key .Firma = CodFirma,
                                                                              Key .Ano = [Shared].Ano,
                                                                              Key .Mes = [Shared].Mes,
                                                                              Key .Codigo = codigo}).ToList

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums AFPAI12 ValVendes for one employee and firm in the [Shared] period and Movimento. Only
    ''' item codes below 500 count, and only items whose AFPAI03 Transparencia flag is 1. That flag
    ''' differs from the TransparenciaBruto flag that every other sum here uses.
    ''' </summary>
    Public Function VerificaVencimentoMensal(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' An employee with no matching lines comes back as 0. SingleOrDefault fits here
            ' because SUM without GROUP BY always returns exactly one row.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.CODVENDES < 500 AND A3.Transparencia = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            ' Nothing converted to Decimal is 0, so a failed query and an empty sum both reach the
            ' caller as 0.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of VerificaVencimentoMensal: items below 500 with Transparencia = 1, for one
    ''' employee and firm.
    ''' </summary>
    Public Function VerificaVencimento13(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Same conditions as the AFPAI12 query. Only the table changes.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.CODVENDES < 500 AND A3.Transparencia = 1",
                                                            New With {Key .Empresa = [Shared].Empresa,
                                                                        Key .Firma = CodFirma,
                                                                        Key .Ano = [Shared].Ano,
                                                                        Key .Mes = [Shared].Mes,
                                                                        Key .Codigo = codigo,
                                                                        Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 items below 500 whose CodTab is 29 or 30 and whose AFPAI03
    ''' TransparenciaBruto is 1. Together with SalarioBaseVencimentoMensal (CodTab 01/10) and
    ''' IndenizacoesVencimentoMensal (every other CodTab), it splits the same set of earnings lines
    ''' into three groups, apart from lines whose CodTab is NULL.
    ''' </summary>
    Public Function VerificaVencimentoMensalFerias(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' The Movimento test sits in the JOIN's ON clause instead of WHERE. For an INNER JOIN
            ' that filters the same rows, so moving it gives the same sum. CodTab is compared as
            ' text, so a value stored as 29 with different padding would not match.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A12.MOVTO = @Movimento AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.CODVENDES < 500 AND A3.transparenciaBruto = 1 AND (A12.CodTab = '29' OR A12.CodTab = '30')",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of VerificaVencimentoMensalFerias: items below 500, TransparenciaBruto = 1,
    ''' CodTab 29 or 30.
    ''' </summary>
    Public Function VerificaVencimento13Ferias(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Movimento is again checked in the ON clause, which filters the same rows as WHERE
            ' for this INNER JOIN.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A16.MOVTO = @Movimento AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.CODVENDES < 500 AND A3.transparenciaBruto = 1 AND ( A16.CodTab = '29' OR A16.CodTab = '30' )",
                                                            New With {Key .Empresa = [Shared].Empresa,
                                                                        Key .Firma = CodFirma,
                                                                        Key .Ano = [Shared].Ano,
                                                                        Key .Mes = [Shared].Mes,
                                                                        Key .Codigo = codigo,
                                                                        Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 deduction lines (item codes 500 and up, TransparenciaBruto = 1)
    ''' whose CodTab is one of the twelve listed codes. DescontosFacultativosMensal uses the exact
    ''' opposite CodTab test, so the two together give TotalDescontosMensal whenever no line has a
    ''' NULL CodTab.
    ''' </summary>
    Public Function DescontosObrigatoriosMensal(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' The CodTab list here must stay identical to the <> list in
            ' DescontosFacultativosMensal. Adding a code to only one of them counts a line twice
            ' or leaves it out.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.CODVENDES >= 500 AND A3.TransparenciaBruto = 1 AND ( A12.CodTab = '11' OR A12.CodTab = '12' OR A12.CodTab = '13' OR A12.CodTab = '14' OR A12.CodTab = '20' OR A12.CodTab = '21' OR A12.CodTab = '23' OR A12.CodTab = '27' OR A12.CodTab = '51' OR A12.CodTab = '60' OR A12.CodTab = '61' OR A12.CodTab = '62' )",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of DescontosObrigatoriosMensal, with the same twelve CodTab codes. Its
    ''' complement is DescontosFacultativos13.
    ''' </summary>
    Public Function DescontosObrigatorios13(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Keep this code list identical to the one in DescontosFacultativos13 so the two sums
            ' still add up to TotalDescontos13.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.CODVENDES >= 500 AND A3.TransparenciaBruto = 1 AND ( A16.CodTab = '11' OR A16.CodTab = '12' OR A16.CodTab = '13' OR A16.CodTab = '14' OR A16.CodTab = '20' OR A16.CodTab = '21' OR A16.CodTab = '23' OR A16.CodTab = '27' OR A16.CodTab = '51' OR A16.CodTab = '60' OR A16.CodTab = '61' OR A16.CodTab = '62' )",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 deduction lines (codes 500 and up, TransparenciaBruto = 1) whose
    ''' CodTab is none of the twelve codes counted by DescontosObrigatoriosMensal. CodTab 50, used
    ''' by AbatimentoRemuneratorioMensal, is not in that list, so those lines are counted here as
    ''' well.
    ''' </summary>
    Public Function DescontosFacultativosMensal(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' A line with a NULL CodTab fails every <> test, so it is left out of this sum and
            ' also of the obligatory one, though TotalDescontosMensal still counts it.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.CODVENDES >= 500 AND A3.TransparenciaBruto = 1 AND ( A12.CodTab <> '11' AND A12.CodTab <> '12' AND A12.CodTab <> '13' AND A12.CodTab <> '14' AND A12.CodTab <> '20' AND A12.CodTab <> '21' AND A12.CodTab <> '23' AND A12.CodTab <> '27' AND A12.CodTab <> '51' AND A12.CodTab <> '60' AND A12.CodTab <> '61' AND A12.CodTab <> '62' )",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of DescontosFacultativosMensal: deductions whose CodTab is outside the
    ''' twelve obligatory codes.
    ''' </summary>
    Public Function DescontosFacultativos13(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Mirrors the code list of DescontosObrigatorios13 with <>. The two lists must change
            ' together.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.CODVENDES >= 500 AND A3.TransparenciaBruto = 1 AND ( A16.CodTab <> '11' AND A16.CodTab <> '12' AND A16.CodTab <> '13' AND A16.CodTab <> '14' AND A16.CodTab <> '20' AND A16.CodTab <> '21' AND A16.CodTab <> '23' AND A16.CodTab <> '27' AND A16.CodTab <> '51' AND A16.CodTab <> '60' AND A16.CodTab <> '61' AND A16.CodTab <> '62' )",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums every AFPAI12 deduction line of the employee (codes 500 and up, TransparenciaBruto = 1)
    ''' with no CodTab condition. For example, obligatory 300.00 plus voluntary 120.00 gives 420.00
    ''' here when no line lacks a CodTab.
    ''' </summary>
    Public Function TotalDescontosMensal(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Has the same filter as FolhaMensalDesconto, so both return the same value for the
            ' same employee and firm.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento AND A12.CODVENDES >= 500 AND A3.TransparenciaBruto = 1 ",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of TotalDescontosMensal: all deduction lines with TransparenciaBruto = 1,
    ''' whatever their CodTab.
    ''' </summary>
    Public Function TotalDescontos13(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Unlike FolhaMensal13Desconto, this query does not exclude CodTab 19, so the two can
            ' differ by the employee's CodTab 19 deductions.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento AND A16.CODVENDES >= 500 AND A3.TransparenciaBruto = 1 ",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 deduction lines (codes 500 and up, TransparenciaBruto = 1) whose
    ''' AFPAI03 CODTAB is 50. The same lines also appear in DescontosFacultativosMensal and
    ''' TotalDescontosMensal, so adding this amount to those totals counts it twice.
    ''' </summary>
    Public Function AbatimentoRemuneratorioMensal(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' This test reads CODTAB from AFPAI03, while the other sums read CodTab from the
            ' payroll table. The two agree only if the payroll line carries the same table code as
            ' its item definition.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.CHAPA = @Codigo AND A12.MOVTO = @Movimento AND A12.CODVENDES >= 500 AND A3.CODTAB = '50' AND A3.TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of AbatimentoRemuneratorioMensal: deductions whose AFPAI03 CODTAB is 50.
    ''' </summary>
    Public Function AbatimentoRemuneratorio13(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Filters on A3.CODTAB, like the AFPAI12 version, not on the AFPAI16 CodTab column.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.CHAPA = @Codigo AND A16.MOVTO = @Movimento AND A16.CODVENDES >= 500 AND A3.CODTAB = '50' AND A3.TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 lines whose AFPAI03 TipoVerba is 112 and whose
    ''' TransparenciaBruto is 1. The item code may be on either side of 500, so the result can
    ''' include lines also counted by the earnings or deduction sums.
    ''' </summary>
    Public Function IndenizacoesMensal(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' The only sum here that selects by TipoVerba, which is defined on AFPAI03, rather
            ' than by item-code range or CodTab.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A3.TransparenciaBruto = 1 AND A3.TipoVerba = 112",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of IndenizacoesMensal: lines whose AFPAI03 TipoVerba is 112, at any item
    ''' code.
    ''' </summary>
    Public Function Indenizacoes13(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Same conditions as the AFPAI12 query. Only the table changes.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A3.TransparenciaBruto = 1 AND A3.TipoVerba = 112",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 earnings lines (codes below 500, TransparenciaBruto = 1) whose
    ''' CodTab is none of 01, 10, 29 or 30. Those four codes belong to SalarioBaseVencimentoMensal
    ''' and VerificaVencimentoMensalFerias, so this is what remains of the earnings. For example,
    ''' base 2000.00, vacation 500.00 and 300.00 here add up to the 2800.00 of all those earnings
    ''' lines when every line has a CodTab.
    ''' </summary>
    Public Function IndenizacoesVencimentoMensal(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Keep the excluded codes in line with the codes that the base-salary and vacation
            ' sums include; otherwise lines move into or out of more than one group.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.CodVendes < 500 AND A3.TransparenciaBruto = 1 AND A12.CodTab <> '01' AND A12.CodTab <> '10' AND A12.CodTab <> '29' AND A12.CodTab <> '30'",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of IndenizacoesVencimentoMensal: earnings whose CodTab is none of 01, 10, 29
    ''' or 30.
    ''' </summary>
    Public Function IndenizacoesVencimento13(ByVal codigo As String, ByVal CodFirma As Integer) As Decimal
        Try

            ' Together with SalarioBaseVencimento13 and VerificaVencimento13Ferias, this splits
            ' the AFPAI16 earnings lines by the same four codes.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.CodVendes < 500 AND A3.TransparenciaBruto = 1 AND A16.CodTab <> '01' AND A16.CodTab <> '10' AND A16.CodTab <> '29' AND A16.CodTab <> '30'",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Codigo = codigo,
                                                                                                Key .Movimento = [Shared].Movimento}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 earnings (codes below 500, TransparenciaBruto = 1) except lines
    ''' with CodTab 19. Here the employee code is an Integer, while the sums above take it as a
    ''' String; Dapper sends the parameter with the matching type.
    ''' </summary>
    Public Function AdiantamentoMensalVencimento(ByVal codigo As Integer, ByVal CodFirma As Integer) As Decimal
        Try

            ' Same earnings set as the three grouped sums above, except that only CodTab 19 is
            ' left out.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.movto = @Movimento AND A12.CHAPA = @Codigo AND A12.CodVenDes < 500 AND A12.CodTab <> '19' AND A3.TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Movimento = [Shared].Movimento,
                                                                                                Key .Codigo = codigo}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' AFPAI16 version of AdiantamentoMensalVencimento: earnings below 500 with TransparenciaBruto
    ''' = 1, excluding CodTab 19.
    ''' </summary>
    Public Function Adiantamento13Vencimento(ByVal Codigo As Integer, ByVal CodFirma As Integer) As Decimal
        Try

            ' Same filter as the AFPAI12 query. Only the table changes.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.movto = @Movimento AND A16.CHAPA = @Codigo AND A16.CodVenDes < 500 AND A16.CodTab <> '19' AND A3.TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Movimento = [Shared].Movimento,
                                                                                                Key .Codigo = Codigo}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI12 earnings lines whose CodTab is 01 or 10, counted only when their
    ''' TransparenciaBruto flag is 1.
    ''' </summary>
    Public Function SalarioBaseVencimentoMensal(ByVal codigo As Integer, ByVal CodFirma As Integer) As Decimal
        Try

            ' TransparenciaBruto has no alias here. SQL Server accepts it only while exactly one
            ' of the joined tables has a column of that name, so adding that column to AFPAI12
            ' would make the query fail. The Catch would then return 0.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento AND A12.CHAPA = @Codigo AND A12.CodVenDes < 500 AND ( A12.CodTab = '01' OR A12.CodTab = '10' ) AND TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Movimento = [Shared].Movimento,
                                                                                                Key .Codigo = codigo}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function SalarioBaseVencimento13(ByVal Codigo As Integer, ByVal CodFirmas As Integer) As Decimal
        Try

            ' Here the flag is qualified as A3.TransparenciaBruto, unlike the AFPAI12 query.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento AND A16.CHAPA = @Codigo AND A16.CodVenDes < 500 AND ( A16.CodTab = '01' OR A16.CodTab = '10' ) AND A3.TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirmas,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Movimento = [Shared].Movimento,
                                                                                                Key .Codigo = Codigo}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums all of the employee's AFPAI12 deduction lines (codes 500 and up) whose
    ''' TransparenciaBruto is 1. No CodTab is excluded, so it matches TotalDescontosMensal.
    ''' </summary>
    Public Function FolhaMensalDesconto(ByVal codigo As Integer, ByVal CodFirma As Integer) As Decimal
        Try

            ' Unlike FolhaMensal13Desconto, this query keeps CodTab 19 lines, so the monthly and
            ' 13 figures are built by different rules.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI12 A12 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A12.CODEMP AND A3.CODFIRMA = A12.CODFIRMA AND A3.ANO = A12.ANO AND A3.MES = A12.MES AND A3.CODVENDES = A12.CODVENDES WHERE A12.CODEMP = @Empresa AND A12.CODFIRMA = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND A12.movto = @Movimento AND A12.CHAPA = @Codigo AND A12.CodVenDes >= 500 AND A3.TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Movimento = [Shared].Movimento,
                                                                                                Key .Codigo = codigo}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the employee's AFPAI16 deduction lines with TransparenciaBruto = 1, except lines with
    ''' CodTab 19.
    ''' </summary>
    Public Function FolhaMensal13Desconto(ByVal Codigo As Integer, ByVal CodFirma As Integer) As Decimal
        Try

            ' Because of the CodTab 19 exclusion, this can be lower than TotalDescontos13 for the
            ' same employee and firm.
            Dim retorno As Decimal = banco.Query(Of Decimal)("SELECT SUM (ValVendes) FROM AFPAI16 A16 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A16.CODEMP AND A3.CODFIRMA = A16.CODFIRMA AND A3.ANO = A16.ANO AND A3.MES = A16.MES AND A3.CODVENDES = A16.CODVENDES WHERE A16.CODEMP = @Empresa AND A16.CODFIRMA = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND A16.movto = @Movimento AND A16.CHAPA = @Codigo AND A16.CodVenDes >= 500 AND A16.CodTab <> '19' AND A3.TransparenciaBruto = 1",
                                                                                    New With {Key .Empresa = [Shared].Empresa,
                                                                                                Key .Firma = CodFirma,
                                                                                                Key .Ano = [Shared].Ano,
                                                                                                Key .Mes = [Shared].Mes,
                                                                                                Key .Movimento = [Shared].Movimento,
                                                                                                Key .Codigo = Codigo}).SingleOrDefault

            Return retorno

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts the saved settings rows for the [Shared] company and firm. The table's primary key
    ''' allows at most one such row, so the result is 0 or 1 when the query succeeds.
    ''' </summary>
    Public Function VerificaPadraoTransparencia() As Integer

        Try

            ' Empresa and Firma are written into the SQL text rather than bound as parameters,
            ' unlike GetPadraoTransparencia, which reads the same row.
            Dim padrao As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM PadraoTransparencia WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").FirstOrDefault

            Return padrao

        Catch ex As Exception
            ' If PadraoTransparencia does not exist yet, the query fails and this returns 0, the
            ' same answer as "no row saved".
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Creates the one-row-per-company-and-firm settings table. It returns False on any failure,
    ''' including when the table already exists, so False alone does not mean the table is missing.
    ''' </summary>
    Public Function CreateTablePadraoTransparencia() As Boolean

        Try

            ' The composite key (CODEMP, CODFIRMA) rejects a second Insert for the same pair.
            ' TipoRelatorio holds up to two characters and each other setting one, so longer
            ' values make Insert or Update fail and return False.
            banco.Execute("CREATE TABLE PadraoTransparencia ( CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, Ordem nvarchar (1), TipoRelatorio nvarchar (2), Relacao nvarchar (1), Resumido nvarchar (1), IncluirReferencia nvarchar (1), Funcionario nvarchar (1) PRIMARY KEY (CODEMP, CODFIRMA))")
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the saved settings for the [Shared] company and firm. It returns Nothing both when no
    ''' row exists and when the query fails. Only the six setting columns are selected, so the key
    ''' columns are not filled on the returned object.
    ''' </summary>
    Public Function GetPadraoTransparencia() As PadraoTransparencia

        Try

            ' FirstOrDefault yields Nothing for zero rows. The primary key prevents more than one.
            Dim padraoAtual As PadraoTransparencia = banco.Query(Of PadraoTransparencia)("SELECT Ordem, TipoRelatorio, Relacao, Resumido, IncluirReferencia, Funcionario FROM PadraoTransparencia WHERE CODEMP = @Empresa AND CODFIRMA = @Firma",
                                                                                         New With {Key .Empresa = [Shared].Empresa,
                                                                                                   Key .Firma = [Shared].Firma}).FirstOrDefault
            Return padraoAtual

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

#End Region

#Region "Insert's"

    ''' <summary>
    ''' Saves a new settings row for the [Shared] company and firm. The six setting values come from
    ''' padrao, which Dapper binds to the @ names by matching property names.
    ''' </summary>
    Public Function Insert(ByVal padrao As PadraoTransparencia) As Boolean

        Try

            ' CODEMP and CODFIRMA are written into the text from [Shared], so any key fields on
            ' padrao are ignored. A row that already exists for the pair breaks the primary key,
            ' and the method returns False.
            banco.Execute("INSERT INTO PadraoTransparencia ( CODEMP, CODFIRMA, Ordem, TipoRelatorio, Relacao, Resumido, IncluirReferencia, Funcionario ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @Ordem, @TipoRelatorio, @Relacao, @Resumido, @IncluirReferencia, @Funcionario )", padrao)

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "Update's"

    ''' <summary>
    ''' Overwrites the six settings of the row for the [Shared] company and firm with the values in
    ''' padrao.
    ''' </summary>
    Public Function Update(ByVal padrao As PadraoTransparencia) As Boolean

        Try

            ' The number of affected rows from Execute is not checked. When no row exists for the
            ' pair, nothing changes and the method still returns True, so check
            ' VerificaPadraoTransparencia first to choose between Insert and Update.
            banco.Execute("UPDATE PadraoTransparencia SET Ordem = @Ordem, TipoRelatorio = @TipoRelatorio, Relacao = @Relacao, Resumido = @Resumido, IncluirReferencia = @IncluirReferencia, Funcionario = @Funcionario WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "", padrao)
            ' True means only that the statement ran without an error.
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

End Class

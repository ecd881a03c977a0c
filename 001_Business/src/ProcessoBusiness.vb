' Reads and writes process records in the PROCESSO table through Dapper. Each query is scoped to
' the current company and firm held in [Shared].Empresa and [Shared].Firma. Navigation methods
' walk non-deleted rows by ID. List methods turn the stored codes into descriptive labels with SQL
' CASE expressions, and writes stamp the current user, machine name and time. Deletion sets a flag
' instead of removing the row, so reads that filter on DELETADO IS NULL hide deleted records,
' while the count and maximum-ID queries that omit the filter still see them. Each method catches
' its own errors and returns False, -1 or Nothing, some after showing a message box, so callers
' have to check the return value.
Imports Dapper
Imports MySql.Data.MySqlClient

''' <summary>
''' The open database handle banco comes from Connection; no method here opens or closes a
''' connection.
''' </summary>
Public Class ProcessoBusiness
    Inherits Connection

    ''' <summary>
    ''' Checks that the table exists by running a count against it. The count is discarded, so True
    ''' only means the query ran, and any exception, such as a missing table, yields False.
    ''' </summary>
    Public Function VerificaTabelaBanco() As Boolean
        Try
            Dim resultado As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM Processo WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " ").FirstOrDefault
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs two statements in order: first it creates the table, then it adds the composite key
    ''' (CODEMP, CODFIRMA, ID). If the create fails, the key step is skipped. If only the key step
    ''' fails, the table remains without the key and the method still returns False.
    ''' </summary>
    Public Function CreateTableProcesso() As Boolean
        Try
            ' DELETADO accepts NULL and has no default, so new rows start as NULL, which is the
            ' live state every navigation query tests for.
            banco.Execute("CREATE TABLE PROCESSO ( CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, ID INT NOT NULL IDENTITY (1, 1), TipoProcesso INT NOT NULL, NumeroProcesso VARCHAR (21) NOT NULL, IndAutoria INT NOT NULL, IndMateria INT NOT NULL, Observacao VARCHAR (225) NULL, UF VARCHAR (2) NOT NULL, CodigoMunicipio INT NOT NULL, IdVara INT NOT NULL, DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime )")
            banco.Execute("ALTER TABLE PROCESSO ADD PRIMARY KEY (CODEMP, CODFIRMA, ID)")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sorting by ID in descending order and taking the first row gives the highest live ID. With
    ''' no live rows, or on error, it returns Nothing without showing a message.
    ''' </summary>
    Public Function GetLast() As Processo
        Try
            Dim result As Processo = banco.Query(Of Processo)("SELECT ID,TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, Observacao, UF, CodigoMunicipio, IdVara FROM PROCESSO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY ID DESC", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma}).FirstOrDefault
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as GetLast in ascending order, so it returns the lowest live ID. On
    ''' error it shows a message box and also returns Nothing, so Nothing alone does not tell a
    ''' failure from an empty table.
    ''' </summary>
    Public Function GetFirst() As Processo
        Try
            Dim result As Processo = banco.Query(Of Processo)("SELECT ID,TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, Observacao, UF, CodigoMunicipio, IdVara FROM PROCESSO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY ID", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the nearest live ID below codigo. With live IDs 3, 5 and 9 and codigo 5, the filter
    ''' keeps 3, the descending sort puts it first, and 3 is returned. With codigo 3 nothing matches
    ''' and the result is Nothing, which marks the start of the records.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As Processo
        Try
            Dim result As Processo = banco.Query(Of Processo)("SELECT ID,TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, Observacao, UF, CodigoMunicipio, IdVara FROM PROCESSO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID < @codigo ORDER BY ID DESC", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirrors GetPrevious in the other direction. With live IDs 3, 5 and 9, codigo 5 yields 9 and
    ''' codigo 9 yields Nothing. Deleted IDs are skipped, and codigo itself does not need to be a
    ''' live row.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As Processo
        Try
            Dim result As Processo = banco.Query(Of Processo)("SELECT ID,TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, Observacao, UF, CodigoMunicipio, IdVara FROM PROCESSO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID > @codigo ORDER BY ID ASC", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns all live processes of the current company and firm in ID order. TipoProcesso,
    ''' IndAutoria and IndMateria come back as text labels instead of codes; for example, a stored
    ''' TipoProcesso of 2 arrives as '2 - Judicial'. A code missing from a CASE becomes an empty
    ''' string. An empty list means no rows, while Nothing means the query failed.
    ''' </summary>
    Public Function List() As List(Of Processo)
        Try
            Dim result As List(Of Processo) = banco.Query(Of Processo)("SELECT ID, " &
                                                                        "CASE TipoProcesso WHEN 1 THEN '1 - Administrativo' WHEN 2 THEN '2 - Judicial' WHEN 3 THEN '3 - Número de Beneficio (NB) do INSS' WHEN 4 THEN '4 - Processo FAP' ELSE '' END AS TipoProcesso, " &
                                                                        "NumeroProcesso, " &
                                                                        "CASE IndAutoria WHEN 1 THEN '1 - Próprio contribuinte' WHEN 2 THEN '2 - Outras entidades, empresa ou empregado' ELSE '' END AS IndAutoria, " &
                                                                        "CASE IndMateria " &
                                                                        "WHEN 1 THEN " &
                                                                        "'1 - Tributária ou relativa a FGTS' " &
                                                                        "WHEN 2 THEN " &
                                                                        "'2 - Autorização de trabalho de menor' " &
                                                                        "WHEN 3 THEN " &
                                                                        "'3 - Dispensa, ainda que parcial, de contratação de pessoa com deficiêcia(PCD)' " &
                                                                        "WHEN 4 THEN " &
                                                                        "'4 - Dispensa, ainda que parcial, de  contratação de aprendiz' " &
                                                                        "WHEN 5 THEN " &
                                                                        "'5 - Segurança e saúde do trabalho' " &
                                                                        "WHEN 6 THEN " &
                                                                        "'6 - Conversão de Licença Sáude em Acidente de Trabalho' " &
                                                                        "WHEN 7 THEN " &
                                                                        "'7 - FGTS ou Contribuição Social Rescisória (Lei Complementar 110/2001)' " &
                                                                        "WHEN 8 THEN " &
                                                                        "'8 - Contribuição sindical' " &
                                                                        "WHEN 99 THEN " &
                                                                        "'99 - Outros assuntos' " &
                                                                        "ELSE '' END AS IndMateria, " &
                                                                        "Observacao, UF, CodigoMunicipio, IdVara FROM PROCESSO WHERE " &
                                                                        "CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY ID",
                                                                        New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the same labelled result as List, narrowed to one subject code. In the WHERE clause,
    ''' indMateria refers to the stored numeric column and not to the label alias, because select
    ''' aliases are not visible in WHERE. The argument is therefore a code such as "1", not a label.
    ''' </summary>
    Public Function ListFirma(indMateria As String) As List(Of Processo)
        Try
            Dim result As List(Of Processo) = banco.Query(Of Processo)("SELECT ID, " &
                                                                        "CASE TipoProcesso WHEN 1 THEN '1 - Administrativo' WHEN 2 THEN '2 - Judicial' WHEN 3 THEN '3 - Número de Beneficio (NB) do INSS' WHEN 4 THEN '4 - Processo FAP' ELSE '' END AS TipoProcesso, " &
                                                                        "NumeroProcesso, " &
                                                                        "CASE IndAutoria WHEN 1 THEN '1 - Próprio contribuinte' WHEN 2 THEN '2 - Outras entidades, empresa ou empregado' ELSE '' END AS IndAutoria, " &
                                                                        "CASE IndMateria " &
                                                                        "WHEN 1 THEN " &
                                                                        "'1 - Tributária ou relativa a FGTS' " &
                                                                        "WHEN 2 THEN " &
                                                                        "'2 - Autorização de trabalho de menor' " &
                                                                        "WHEN 3 THEN " &
                                                                        "'3 - Dispensa, ainda que parcial, de contratação de pessoa com deficiêcia(PCD)' " &
                                                                        "WHEN 4 THEN " &
                                                                        "'4 - Dispensa, ainda que parcial, de  contratação de aprendiz' " &
                                                                        "WHEN 5 THEN " &
                                                                        "'5 - Segurança e saúde do trabalho' " &
                                                                        "WHEN 6 THEN " &
                                                                        "'6 - Conversão de Licença Sáude em Acidente de Trabalho' " &
                                                                        "WHEN 7 THEN " &
                                                                        "'7 - FGTS ou Contribuição Social Rescisória (Lei Complementar 110/2001)' " &
                                                                        "WHEN 8 THEN " &
                                                                        "'8 - Contribuição sindical' " &
                                                                        "WHEN 99 THEN " &
                                                                        "'99 - Outros assuntos' " &
                                                                        "ELSE '' END AS IndMateria, " &
                                                                        "Observacao, UF, CodigoMunicipio, IdVara FROM PROCESSO WHERE " &
                                                                        "CODEMP = @Empresa AND CODFIRMA = @Firma AND indMateria = @indMateria AND DELETADO IS NULL ORDER BY ID",
                                                                        New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, .indMateria = indMateria}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the parameters from the properties of the processo object and adds the user and
    ''' machine. ID is left out of the column list so the database assigns it, and DELETADO is left
    ''' NULL so the new row is live.
    ''' </summary>
    Public Function Insert(processo As Processo) As Boolean
        Try
            ' Takes the time from the local clock and formats it with the invariant culture in a
            ' fixed year-month-day pattern, so the machine's regional settings cannot change the
            ' text sent to the server.
            Dim sData As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(processo)
            parametros.Add("pUsuario", [Shared].Usuario)
            parametros.Add("pMaquina", Environment.MachineName)
            ' Empresa, Firma and the timestamp are written into the statement text. Every @ name
            ' except pUsuario and pMaquina must match a property of the processo object, because
            ' DynamicParameters(processo) supplies those values.
            banco.Execute("INSERT INTO PROCESSO (CODEMP, CODFIRMA,TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, Observacao, UF, CodigoMunicipio, IdVara,  USUARIO,MAQUINA, DATAHORA ) VALUES (" &
                          [Shared].Empresa & ", " & [Shared].Firma & ",@TipoProcesso, @NumeroProcesso, @IndAutoria, @IndMateria, @Observacao, @UF, @CodigoMunicipio, @IdVara, @pUsuario, @pMaquina, '" & sData & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every editable column and the audit fields of the row whose ID comes from
    ''' processo.ID, within the current company and firm. If no row matches, nothing changes and
    ''' True is still returned. DELETADO is not touched, so updating a deleted row does not bring it
    ''' back.
    ''' </summary>
    Public Function Update(processo As Processo) As Boolean
        Try
            Dim sData As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(processo)
            parametros.Add("pUsuario", [Shared].Usuario)
            parametros.Add("pMaquina", Environment.MachineName)
            banco.Execute("UPDATE PROCESSO SET TipoProcesso = @TipoProcesso, NumeroProcesso = @NumeroProcesso,IndAutoria = @IndAutoria, IndMateria = @IndMateria , Observacao = @Observacao , UF = @UF , CodigoMunicipio = @CodigoMunicipio, IdVara = @IdVara, USUARIO = @pUsuario,MAQUINA = @pMaquina,DATAHORA ='" & sData & "' WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Performs a soft delete: it sets DELETADO = 1 and records the user and machine, leaving
    ''' DATAHORA unchanged. The row then drops out of every query that tests DELETADO IS NULL, but
    ''' VerificaProcesso, GeraCodigo, GetNumeroProcesso and ListRelatorio still see it.
    ''' </summary>
    Public Function Delete(processo As Processo) As Boolean
        Try
            Dim parametros As New DynamicParameters(processo)
            parametros.Add("pUsuario", [Shared].Usuario)
            parametros.Add("pMaquina", Environment.MachineName)
            banco.Execute("Update PROCESSO SET DELETADO = 1, USUARIO = @pUsuario , MAQUINA = @pMaquina WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts rows with this NumeroProcesso in the current company and firm, deleted ones included.
    ''' A result of 0 means the number was never stored, a positive count means it exists, and -1
    ''' means the query failed.
    ''' </summary>
    Function VerificaProcesso(numero As String) As Integer
        Try
            Dim result As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM Processo WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND NumeroProcesso = @NumeroProcesso", New With {Key .NumeroProcesso = numero}).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar o código", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Returns the highest ID ever stored for the company and firm, deleted rows included, so it is
    ''' the current maximum and not the next free value. MAX over no rows gives NULL, so an empty
    ''' table yields Nothing, while a failure yields -1 after a message.
    ''' </summary>
    Function GeraCodigo() As Integer?
        Try
            Dim result As Integer? = banco.Query(Of Integer?)("SELECT MAX(ID) FROM Processo WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Counts live rows with this ID. Under the primary key that CreateTableProcesso defines, the
    ''' result is 0 or 1, or -1 on error.
    ''' </summary>
    Public Function VerificaRegistro(id As Integer) As Integer
        Try
            Dim result As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM Processo WHERE  CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ID = @id AND DELETADO IS NULL", New With {Key .id = id}).SingleOrDefault
            Return result
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Loads one live process by ID with its raw codes instead of the labels that List returns. A
    ''' deleted or unknown ID returns Nothing. The descending sort has no effect, since the ID match
    ''' leaves at most one row under the primary key.
    ''' </summary>
    Function GetProcesso(codigo As Integer) As Processo
        Try
            Dim Result As Processo = banco.Query(Of Processo)("SELECT ID,TipoProcesso, NumeroProcesso, IndAutoria, IndMateria, Observacao, UF, CodigoMunicipio, IdVara FROM PROCESSO WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ID = @CODIGO AND DELETADO IS NULL ORDER BY ID DESC", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, Key .codigo = codigo}).FirstOrDefault
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The LEFT JOIN keeps processes that have no live suspension, because PS.DELETADO is tested in
    ''' the join. A process with several live suspensions appears once per suspension. P.DELETADO is not
    ''' tested, so soft-deleted processes are listed as well. MySQL sorts NULL PS.ID first, so
    ''' processes without a suspension lead the list.
    ''' </summary>
    Public Function ListRelatorio() As List(Of ProcessoEProcessoSuspencao)
        ' Each joined row maps by column name into ProcessoEProcessoSuspencao. For a process
        ' without a live suspension, the suspension columns arrive as NULL.
        Try
            Dim result As List(Of ProcessoEProcessoSuspencao) = banco.Query(Of ProcessoEProcessoSuspencao)("SELECT P.ID, P.TipoProcesso, P.NumeroProcesso, P.IndAutoria, P.IndMateria, P.Observacao, P.UF, P.CodigoMunicipio, P.IdVara, PS.CodigoSuspensao, PS.IndSuspensao, PS.DataDecisao, PS.IndDeposito FROM " &
                                                                            "PROCESSO P LEFT JOIN ProcessoSuspensao PS ON PS.CODEMP = P.CODEMP AND PS.CODFIRMA = P.CODFIRMA AND PS.IDProcesso = P.ID AND PS.DELETADO IS NULL " &
                                                                            "WHERE P.CODEMP = @Empresa AND P.CODFIRMA = @Firma ORDER BY PS.ID",
                                                                            New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma}).ToList()
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object, holding a Processo in which only
    ''' NumeroProcesso and the IndMateria label are filled. The query is not limited to the current
    ''' company and firm, so a number stored under several companies returns whichever matching row
    ''' comes first.
    ''' </summary>
    Function GetNome(numeroProcesso As String, IndMateria As String)
        Try
            Dim result As Processo = banco.Query(Of Processo)("SELECT NumeroProcesso, " &
                                                               "CASE IndMateria " &
                                                                        "WHEN 1 THEN " &
                                                                        "'1 - Tributária ou relativa a FGTS' " &
                                                                        "WHEN 2 THEN " &
                                                                        "'2 - Autorização de trabalho de menor' " &
                                                                        "WHEN 3 THEN " &
                                                                        "'3 - Dispensa, ainda que parcial, de contratação de pessoa com deficiêcia(PCD)' " &
                                                                        "WHEN 4 THEN " &
                                                                        "'4 - Dispensa, ainda que parcial, de  contratação de aprendiz' " &
                                                                        "WHEN 5 THEN " &
                                                                        "'5 - Segurança e saúde do trabalho' " &
                                                                        "WHEN 6 THEN " &
                                                                        "'6 - Conversão de Licença Sáude em Acidente de Trabalho' " &
                                                                        "WHEN 7 THEN " &
                                                                        "'7 - FGTS ou Contribuição Social Rescisória (Lei Complementar 110/2001)' " &
                                                                        "WHEN 8 THEN " &
                                                                        "'8 - Contribuição sindical' " &
                                                                        "WHEN 99 THEN " &
                                                                        "'99 - Outros assuntos' " &
                                                                        "ELSE '' END AS IndMateria " &
                                                                        "FROM Processo WHERE numeroProcesso = @numeroProcesso AND IndMateria = @IndMateria", New With {Key .numeroProcesso = numeroProcesso, Key .IndMateria = IndMateria}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Also returns Object; here it holds a String with the process number for the given ID, or
    ''' Nothing if there is no such row. Deleted rows are not filtered out, so a number is still
    ''' returned for a soft-deleted process.
    ''' </summary>
    Function GetNumeroProcesso(Id As String)
        Try
            Dim Result As String = banco.Query(Of String)("SELECT NumeroProcesso FROM Processo WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ID = @Id", New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, .ID = Id}).FirstOrDefault
            Return Result
        Catch ex As Exception
            MsgBox("Erro ao carregar Número de Processo!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class

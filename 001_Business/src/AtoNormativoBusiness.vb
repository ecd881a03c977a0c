' Reads and writes AtosNormativo rows through Dapper on the banco connection, each query filtered
' by, or each insert stamped with, the current [Shared].Empresa and [Shared].Firma. Lookup and
' list methods map rows to AtoNormativo and add a TipoDescricao label built by a SQL CASE. The
' navigation methods walk records in ID order and read Audesp instead of that label.
' VerificaNumero and VerificaAudesp count rows sharing a number, year and type so a duplicate can
' be spotted. Every method catches its own exceptions and turns them into Nothing, -1 or False,
' and the navigation methods also show a message box.
Imports Dapper
Imports System.Linq
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient


''' <summary>
''' Methods keep no state of their own between calls; company and firm are read from [Shared] each
''' time a query runs, so changing them affects the next call at once.
''' </summary>
Public Class AtoNormativoBusiness
    Inherits Connection

#Region "Obter"
    Public Function GetAtoNormativo(ByVal IdAtosNormativos As String) As AtoNormativo
        ' A caught exception yields Nothing, while a missing row yields whatever FirstOrDefault
        ' gives for the type, so the caller cannot tell a failed query from an absent ID by the
        ' result alone.
        Try
            Dim AtoNormativo As AtoNormativo

            ' The CASE turns the numeric Tipo into a "number - name" label for codes 1 to 22: Tipo
            ' 6 becomes '6 - Lei', while 23 or a NULL Tipo falls to ELSE and gives an empty
            ' string. The ID is passed as a Dapper parameter, but company and firm are
            ' concatenated into the SQL text. FirstOrDefault keeps only the first row, so the
            ' ORDER BY NUMERO matters only if an ID were repeated.
            AtoNormativo = (From c In banco.Query(Of AtoNormativo)("SELECT ID,Tipo, CASE Tipo" &
     " WHEN 1 THEN '1 - Constituição Estadual'" &
     " WHEN 2 THEN '2 - Constituição Federal'" &
     " WHEN 3 THEN '3 - Decreto'" &
     " WHEN 4 THEN '4 - Emenda Constitucional'" &
     " WHEN 5 THEN '5 - Instruções'" &
     " WHEN 6 THEN '6 - Lei'" &
     " WHEN 7 THEN '7 - Lei Complementar'" &
     " WHEN 8 THEN '8 - Portaria'" &
     " WHEN 9 THEN '9 - Regime Interno'" &
     " WHEN 10 THEN '10 - Decreto Lei'" &
     " WHEN 11 THEN '11 - Atos da Mesa'" &
     " WHEN 12 THEN '12 - Lei Orgânica'" &
     " WHEN 13 THEN '13 - Estatuto'" &
     " WHEN 14 THEN '14 - Emenda Constitucional'" &
     " WHEN 15 THEN '15 - Resolução'" &
     " WHEN 16 THEN '16 - Medida Provisória'" &
     " WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)'" &
     " WHEN 18 THEN '18 - Convenção'" &
     " WHEN 19 THEN '19 - Ordem de Serviço'" &
     " WHEN 20 THEN '20 - Convênio'" &
     " WHEN 21 THEN '21 - Parecer'" &
     " WHEN 22 THEN '22 - Ata de Assembleia'" &
     " ELSE '' END AS TipoDescricao, Numero, Ano, DataPublicacao, DataVigencia," &
     " Descricao FROM AtosNormativo WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ID = @ID ORDER BY NUMERO", New With {.ID = IdAtosNormativos})
                                 Select c).FirstOrDefault

            GetAtoNormativo = AtoNormativo
        Catch ex As Exception
            GetAtoNormativo = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as GetAtoNormativo, selecting by ID with the same Tipo label, and
    ''' handles errors the same way.
    ''' </summary>
    Public Function GetAtoProrrogado(ByVal IdAtosNormativos As String) As AtoNormativo
        Try
            Dim AtoProrrogado As AtoNormativo

            AtoProrrogado = (From c In banco.Query(Of AtoNormativo)("SELECT ID,Tipo, CASE Tipo" &
     " WHEN 1 THEN '1 - Constituição Estadual'" &
     " WHEN 2 THEN '2 - Constituição Federal'" &
     " WHEN 3 THEN '3 - Decreto'" &
     " WHEN 4 THEN '4 - Emenda Constitucional'" &
     " WHEN 5 THEN '5 - Instruções'" &
     " WHEN 6 THEN '6 - Lei'" &
     " WHEN 7 THEN '7 - Lei Complementar'" &
     " WHEN 8 THEN '8 - Portaria'" &
     " WHEN 9 THEN '9 - Regime Interno'" &
     " WHEN 10 THEN '10 - Decreto Lei'" &
     " WHEN 11 THEN '11 - Atos da Mesa'" &
     " WHEN 12 THEN '12 - Lei Orgânica'" &
     " WHEN 13 THEN '13 - Estatuto'" &
     " WHEN 14 THEN '14 - Emenda Constitucional'" &
     " WHEN 15 THEN '15 - Resolução'" &
     " WHEN 16 THEN '16 - Medida Provisória'" &
     " WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)'" &
     " WHEN 18 THEN '18 - Convenção'" &
     " WHEN 19 THEN '19 - Ordem de Serviço'" &
     " WHEN 20 THEN '20 - Convênio'" &
     " WHEN 21 THEN '21 - Parecer'" &
     " WHEN 22 THEN '22 - Ata de Assembleia'" &
     " ELSE '' END AS TipoDescricao, Numero, Ano, DataPublicacao, DataVigencia," &
     " Descricao FROM AtosNormativo WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " AND ID = @ID  ORDER BY NUMERO", New With {.ID = IdAtosNormativos})
                                   Select c).FirstOrDefault

            GetAtoProrrogado = AtoProrrogado
        Catch ex As Exception
            GetAtoProrrogado = Nothing
        End Try
    End Function
#End Region
#Region "Listar"
    ''' <summary>
    ''' Returns every act of the current company and firm in ascending ID order, each with
    ''' TipoDescricao filled by the CASE. An empty table gives an empty list, while an exception
    ''' gives Nothing, so callers must check for both.
    ''' </summary>
    Public Function List() As List(Of AtoNormativo)
        Try
            Dim listaBenef As List(Of AtoNormativo)

            listaBenef = (From c In banco.Query(Of AtoNormativo)("SELECT ID,Tipo, CASE Tipo" &
     " WHEN 1 THEN '1 - Constituição Estadual'" &
     " WHEN 2 THEN '2 - Constituição Federal'" &
     " WHEN 3 THEN '3 - Decreto'" &
     " WHEN 4 THEN '4 - Emenda Constitucional'" &
     " WHEN 5 THEN '5 - Instruções'" &
     " WHEN 6 THEN '6 - Lei'" &
     " WHEN 7 THEN '7 - Lei Complementar'" &
     " WHEN 8 THEN '8 - Portaria'" &
     " WHEN 9 THEN '9 - Regime Interno'" &
     " WHEN 10 THEN '10 - Decreto Lei'" &
     " WHEN 11 THEN '11 - Atos da Mesa'" &
     " WHEN 12 THEN '12 - Lei Orgânica'" &
     " WHEN 13 THEN '13 - Estatuto'" &
     " WHEN 14 THEN '14 - Emenda Constitucional'" &
     " WHEN 15 THEN '15 - Resolução'" &
     " WHEN 16 THEN '16 - Medida Provisória'" &
     " WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)'" &
     " WHEN 18 THEN '18 - Convenção'" &
     " WHEN 19 THEN '19 - Ordem de Serviço'" &
     " WHEN 20 THEN '20 - Convênio'" &
     " WHEN 21 THEN '21 - Parecer'" &
     " WHEN 22 THEN '22 - Ata de Assembleia'" &
     " ELSE '' END AS TipoDescricao, Numero, Ano, DataPublicacao, DataVigencia," &
     " Descricao FROM AtosNormativo WHERE codemp = " & [Shared].Empresa & " AND codfirma = " & [Shared].Firma & " ORDER BY ID")
                                 Select c).ToList

            List = listaBenef
        Catch ex As Exception
            List = Nothing
        End Try
    End Function
#End Region
#Region "Relatorio"
    ''' <summary>
    ''' Returns the same rows as List but does not select Tipo, so each object's Tipo property keeps
    ''' its default and only TipoDescricao carries the type. Company and firm go in as parameters
    ''' here rather than as text in the SQL.
    ''' </summary>
    Public Function RelatorioList() As List(Of AtoNormativo)
        Try
            Dim listaBenef As List(Of AtoNormativo)

            listaBenef = (From c In banco.Query(Of AtoNormativo)("SELECT ID, CASE Tipo" &
     " WHEN 1 THEN '1 - Constituição Estadual'" &
     " WHEN 2 THEN '2 - Constituição Federal'" &
     " WHEN 3 THEN '3 - Decreto'" &
     " WHEN 4 THEN '4 - Emenda Constitucional'" &
     " WHEN 5 THEN '5 - Instruções'" &
     " WHEN 6 THEN '6 - Lei'" &
     " WHEN 7 THEN '7 - Lei Complementar'" &
     " WHEN 8 THEN '8 - Portaria'" &
     " WHEN 9 THEN '9 - Regime Interno'" &
     " WHEN 10 THEN '10 - Decreto Lei'" &
     " WHEN 11 THEN '11 - Atos da Mesa'" &
     " WHEN 12 THEN '12 - Lei Orgânica'" &
     " WHEN 13 THEN '13 - Estatuto'" &
     " WHEN 14 THEN '14 - Emenda Constitucional'" &
     " WHEN 15 THEN '15 - Resolução'" &
     " WHEN 16 THEN '16 - Medida Provisória'" &
     " WHEN 17 THEN '17 - Acordo Coletivo de Trabalho (empresas)'" &
     " WHEN 18 THEN '18 - Convenção'" &
     " WHEN 19 THEN '19 - Ordem de Serviço'" &
     " WHEN 20 THEN '20 - Convênio'" &
     " WHEN 21 THEN '21 - Parecer'" &
     " WHEN 22 THEN '22 - Ata de Assembleia'" &
     " ELSE '' END AS TipoDescricao, Numero, Ano, DataPublicacao, DataVigencia, Descricao FROM AtosNormativo WHERE codemp = @Empresa AND codfirma = @Firma ORDER BY ID", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma})
                                 Select c).ToList

            RelatorioList = listaBenef
        Catch ex As Exception
            RelatorioList = Nothing
        End Try
    End Function
#End Region
#Region "GetLast"
    ''' <summary>
    ''' Sorting by ID descending and taking the first row returns the record with the highest ID for
    ''' this company and firm. This query selects Audesp but not TipoDescricao, unlike the list
    ''' queries.
    ''' </summary>
    Public Function GetLast() As AtoNormativo
        Try
            Dim lastAtoNormativo As AtoNormativo

            lastAtoNormativo = (From c In banco.Query(Of AtoNormativo)("SELECT ID, Numero, Ano, Tipo, Descricao, DataPublicacao, DataVigencia, Audesp FROM AtosNormativo WHERE CODEMP = @empresa AND Codfirma = @firma ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma})
                                         Select c).FirstOrDefault

            GetLast = lastAtoNormativo
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            GetLast = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Despite the name, this fetches the record with exactly the given ID. The "last record"
    ''' message is shown only when the query throws; an unknown ID simply returns FirstOrDefault's
    ''' default.
    ''' </summary>
    Public Function GetLastAtoNormativo(ByVal ID As Integer) As AtoNormativo
        Try
            Dim lastAtoNormativo As AtoNormativo

            lastAtoNormativo = (From c In banco.Query(Of AtoNormativo)("SELECT ID, Numero, Ano, Tipo, Descricao, DataPublicacao, DataVigencia, Audesp FROM AtosNormativo WHERE CODEMP = @empresa AND Codfirma = @firma AND ID = @ID ORDER BY Numero ", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ID = ID})
                                         Select c).FirstOrDefault

            GetLastAtoNormativo = lastAtoNormativo
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            GetLastAtoNormativo = Nothing
        End Try
    End Function
#End Region
#Region "GetFirst"
    ''' <summary>
    ''' Returns the record with the lowest ID. A failure shows a Critical message box before
    ''' returning Nothing, so this method needs an interactive session.
    ''' </summary>
    Public Function GetFirst() As AtoNormativo
        Try
            Dim firstAtoNormativo As AtoNormativo

            firstAtoNormativo = (From c In banco.Query(Of AtoNormativo)("SELECT ID, Numero, Ano, Tipo, Descricao, DataPublicacao, DataVigencia, Audesp FROM AtosNormativo WHERE CODEMP = @empresa AND Codfirma = @firma ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma})
                                         Select c).FirstOrDefault

            GetFirst = firstAtoNormativo
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro Registro!", MsgBoxStyle.Critical)
            GetFirst = Nothing
        End Try
    End Function
#End Region
#Region "GetPrevious"
    ''' <summary>
    ''' Finds the nearest lower ID: with IDs 3, 7 and 12, ID &lt; 7 sorted descending gives 3 first.
    ''' From 3, no row qualifies and FirstOrDefault returns the default. The ID need not exist
    ''' itself, so 10 also leads to 7.
    ''' </summary>
    Public Function GetPrevious(ByVal ID As Integer) As AtoNormativo
        Try
            Dim previousAtoNormativo As AtoNormativo

            previousAtoNormativo = (From c In banco.Query(Of AtoNormativo)("SELECT ID, Numero, Ano, Tipo, Descricao, DataPublicacao, DataVigencia, Audesp FROM AtosNormativo WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID < @ID ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ID = ID})
                                         Select c).FirstOrDefault

            GetPrevious = previousAtoNormativo
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Critical)
            GetPrevious = Nothing
        End Try
    End Function
#End Region
#Region "GetNext"
    ''' <summary>
    ''' Mirror of GetPrevious: with IDs 3, 7 and 12, ID &gt; 7 sorted ascending gives 12. From 12
    ''' nothing qualifies. The gap-tolerant comparison keeps navigation working after deletions
    ''' leave holes in the IDs.
    ''' </summary>
    Public Function GetNext(ByVal ID As Integer) As AtoNormativo
        Try
            Dim nextAtoNormativo As AtoNormativo

            nextAtoNormativo = (From c In banco.Query(Of AtoNormativo)("SELECT ID, Numero, Ano, Tipo, Descricao, DataPublicacao, DataVigencia, Audesp FROM AtosNormativo WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID > @ID ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .ID = ID})
                                         Select c).FirstOrDefault

            GetNext = nextAtoNormativo
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Critical)
            GetNext = Nothing
        End Try
    End Function
#End Region
#Region "Verifica"
    ''' <summary>
    ''' Counts rows in this company and firm with the same number, year and type. If two rows share
    ''' numero "10", tipo 6 and the given year, the result is 2. So 0 means the combination is free,
    ''' any positive value means it is taken, and -1 means the query failed.
    ''' </summary>
    Public Function VerificaNumero(ByVal numero As String, ByVal ano As Integer, ByVal tipo As Integer) As Integer
        Try
            Dim totalNumero As Integer
            totalNumero = banco.Query(Of Integer)("SELECT COUNT(*) FROM AtosNormativo WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND Numero = @Numero AND Ano = @Ano AND TIPO = @Tipo", New With {.numero = numero, .ano = ano, .Tipo = tipo}).SingleOrDefault()

            VerificaNumero = totalNumero
        Catch ex As Exception
            VerificaNumero = -1
        End Try
    End Function
    ''' <summary>
    ''' COUNT(Audesp) counts only rows whose Audesp is not NULL. If three rows match but one has
    ''' NULL Audesp, the result is 2, where VerificaNumero would give 3. As there, -1 signals a
    ''' failed query.
    ''' </summary>
    Public Function VerificaAudesp(ByVal numero As String, ByVal ano As Integer, ByVal Tipo As Integer) As Integer

        Try
            Dim totalAudesp As Integer
            totalAudesp = banco.Query(Of Integer)("SELECT COUNT(Audesp) FROM AtosNormativo WHERE  CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND Numero = @Numero AND Ano = @Ano AND TIPO = @Tipo", New With {.numero = numero, .ano = ano, .Tipo = Tipo}).SingleOrDefault()

            VerificaAudesp = totalAudesp
        Catch ex As Exception
            VerificaAudesp = -1
        End Try

    End Function
#End Region
#Region "Insert"
    Public Function Insert(ByVal atoNormativo As AtoNormativo) As Boolean
        Try
            ' The timestamp is formatted with the invariant culture so the string written into
            ' DATAHORA has the same layout whatever the machine's regional settings are.
            Dim dt As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters built from the object exposes its properties, such as @Numero,
            ' @Ano and @Tipo, as parameters. Usuario is added separately because it comes from
            ' [Shared], not from the record.
            Dim parametros As New DynamicParameters(atoNormativo)
            parametros.Add("Usuario", [Shared].Usuario)
            ' ID is not in the column list. MAQUINA and DATAHORA are placed in the SQL as quoted
            ' literals rather than parameters. The new record's ID is not returned to the caller.
            banco.Execute("INSERT INTO AtosNormativo ( CODEMP, CODFIRMA, Numero, Ano, Tipo, Descricao," &
                          " DataPublicacao, DataVigencia, USUARIO, MAQUINA, DATAHORA " &
                          ") VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @Numero, @Ano," &
                          " @Tipo, @Descricao, @DataPublicacao, @DataVigencia, @Usuario, '" & Environment.MachineName & "', '" & dt & "' )", parametros)
            Insert = True
        Catch ex As Exception
            Insert = False
        End Try
    End Function
#End Region
#Region "Update"
    ''' <summary>
    ''' Overwrites number, year, type, description and both dates of the row whose ID matches within
    ''' the current company and firm, and restamps user, machine and time as Insert does.
    ''' </summary>
    Public Function Update(ByVal atoNormativo As AtoNormativo) As Boolean
        Try
            Dim dt As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(atoNormativo)
            parametros.Add("Usuario", [Shared].Usuario)
            banco.Execute("UPDATE AtosNormativo SET Numero = @Numero, Ano = @Ano," &
                          " tipo = @Tipo, Descricao = @Descricao," &
                          " DataPublicacao = @DataPublicacao, DataVigencia = @DataVigencia," &
                          " USUARIO = @Usuario, MAQUINA = '" & Environment.MachineName & "', DATAHORA = '" & dt & "' WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "  AND ID = @ID", parametros)
            ' The row count returned by Execute is discarded, so an ID that matches no row still
            ' returns True; only an exception gives False.
            Update = True
        Catch Exception As Exception
            Update = False
        End Try
    End Function
#End Region
#Region "Delete"
    Public Function Delete(ByVal atoNormativo As AtoNormativo) As Boolean
        Try
            ' Like Update, this matches on ID within the company and firm, along with number, year
            ' and type, so only that one row is removed.
            banco.Execute("DELETE FROM AtosNormativo WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND Numero = @numero AND ANO = @ANO AND TIPO = @TIPO AND ID = @ID", atoNormativo)
            ' As with Update, True means the statement ran without error, not that a row was
            ' removed; if any of the four values differs from the stored row, nothing is deleted
            ' and True is still returned.
            Delete = True
        Catch ex As Exception
            Delete = False
        End Try
    End Function
#End Region
End Class

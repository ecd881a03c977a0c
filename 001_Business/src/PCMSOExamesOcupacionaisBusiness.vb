' Reads and writes occupational-exam records in the PCMSOExamesOcupacionais table through Dapper
' on the inherited banco connection, scoping most queries to the current Empresa and Firma values
' from Connection. Each row has an identity ID but is browsed by worker number: Trabalhador is
' read back as Codigo, GetFirst and GetLast take the lowest and highest worker, and GetPrevious
' and GetNext step to the nearest worker below or above a given number. Rows are soft-deleted by
' setting DELETADO to 1, and the Get and List queries, like VerificaID, keep only rows whose
' DELETADO is null. Each method catches its own errors and turns them into False, Nothing, -1 or
' 1, some after showing a message box.
Imports Dapper

Public Class PCMSOExamesOcupacionaisBusiness
    Inherits Connection
    ''' <summary>
    ''' Returns True when the current company has at least one row under any firm, deleted rows
    ''' included; any database error also yields False.
    ''' </summary>
    Public Function VerificaPCMSOExamesOcupacionais() As Boolean
        Try
            Dim ret As Boolean
            Dim sql As String

            sql = "SELECT COUNT(*) FROM PCMSOExamesOcupacionais WHERE CODEMP = " & Empresa & ""

            ' COUNT(*) always returns one row, so FirstOrDefault reads the count itself, and zero
            ' rows in the table gives False.
            If banco.Query(Of Integer)(sql).FirstOrDefault <> 0 Then
                ret = True
            Else
                ret = False
            End If

            Return ret
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the table with an identity ID starting at 1 and stepping by 1, one-character codes
    ''' for TipoExame and Resultado, and a nullable DELETADO that stays null on insert so new rows
    ''' are active; any error, such as the table already existing, returns False.
    ''' </summary>
    Public Function CreateTablePCMSOExamesOcupacionais() As Boolean
        Try
            Dim sql As String = "CREATE TABLE PCMSOExamesOcupacionais " & _
                                "( " & _
                                "ID INT NOT NULL IDENTITY (1, 1), " & _
                                "CODEMP INT NOT NULL, " & _
                                "CODFIRMA INT NOT NULL, " & _
                                "Trabalhador bigint, " & _
                                "IDProfissionalSaude bigint, " & _
                                "TipoExame nvarchar (1), " & _
                                "DataExame datetime, " & _
                                "Resultado nvarchar (1), " & _
                                "DELETADO BIT, " & _
                                "MAQUINA VARCHAR (50) NOT NULL, " & _
                                "USUARIO VARCHAR (50) NOT NULL, " & _
                                "DATAHORA datetime " & _
                                "PRIMARY KEY (ID)" & _
                                ")"

            banco.Execute(sql)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest ID used by the current company and firm, counting soft-deleted rows; the
    ''' result is Integer? because MAX over no rows is NULL, so an empty firm gives Nothing, while
    ''' an error gives -1 after a message.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Dim codigo As Integer?
            Dim sql As String

            sql = "SELECT MAX(ID) FROM PCMSOExamesOcupacionais WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & ""

            codigo = banco.Query(Of Integer?)(sql).SingleOrDefault

            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns the newest active exam of one worker: with rows of IDs 3 and 8 for worker 15, ORDER
    ''' BY ID DESC puts 8 first and FirstOrDefault returns it; no match or an error gives Nothing.
    ''' </summary>
    Public Function GetExamesOcupacionais(ByVal codigo As Integer) As PCMSOExamesOcupacionais
        Dim exames As PCMSOExamesOcupacionais
        Try
            Dim sql As String
            sql = "SELECT E.ID, E.IDProfissionalSaude, E.Trabalhador AS Codigo, E.TipoExame, E.DataExame, E.Resultado " & _
                  "FROM PCMSOExamesOcupacionais E " & _
                  "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND TRABALHADOR = @CODIGO AND E.DELETADO IS NULL " & _
                  "ORDER BY E.ID DESC"

            ' The anonymous object takes the names Empresa and Firma from the inherited members
            ' and names the worker Codigo to fill @CODIGO.
            exames = banco.Query(Of PCMSOExamesOcupacionais)(sql, New With {Empresa, Firma, .Codigo = codigo}).FirstOrDefault

            Return exames
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns an active row of the highest-numbered worker; only Trabalhador is ordered, so when
    ''' that worker has several exams the row chosen among them is left to the database.
    ''' </summary>
    Public Function GetLast() As PCMSOExamesOcupacionais
        Dim exames As PCMSOExamesOcupacionais
        Try
            Dim sql As String
            sql = "SELECT E.ID, E.IDProfissionalSaude, E.Trabalhador AS Codigo, E.TipoExame, E.DataExame, E.Resultado " & _
                  "FROM PCMSOExamesOcupacionais E " & _
                  "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.DELETADO IS NULL " & _
                  "ORDER BY E.Trabalhador DESC"

            exames = banco.Query(Of PCMSOExamesOcupacionais)(sql, New With {Empresa, Firma}).FirstOrDefault

            Return exames
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetLast, taking an active row of the lowest-numbered worker, and showing a message
    ''' on error before returning Nothing.
    ''' </summary>
    Public Function GetFirst() As PCMSOExamesOcupacionais
        Dim exames As PCMSOExamesOcupacionais
        Try
            Dim sql As String
            sql = "SELECT E.ID, E.IDProfissionalSaude, E.Trabalhador AS Codigo, E.TipoExame, E.DataExame, E.Resultado " & _
                  "FROM PCMSOExamesOcupacionais E " & _
                  "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.DELETADO IS NULL " & _
                  "ORDER BY E.Trabalhador ASC"

            exames = banco.Query(Of PCMSOExamesOcupacionais)(sql, New With {Empresa, Firma}).FirstOrDefault

            Return exames
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Steps back to the nearest lower worker: with workers 5, 12 and 30 and codigo 20, the strict
    ''' &lt; keeps 5 and 12 and the descending order yields 12; with nothing below, it returns
    ''' Nothing.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As PCMSOExamesOcupacionais
        Dim exames As PCMSOExamesOcupacionais
        Try
            Dim sql As String
            sql = "SELECT E.ID, E.IDProfissionalSaude, E.Trabalhador AS Codigo, E.TipoExame, E.DataExame, E.Resultado " & _
                  "FROM PCMSOExamesOcupacionais E " & _
                  "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.DELETADO IS NULL AND E.Trabalhador < @codigo " & _
                  "ORDER BY E.Trabalhador DESC"

            exames = banco.Query(Of PCMSOExamesOcupacionais)(sql, New With {Empresa, Firma, codigo}).FirstOrDefault

            Return exames
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Steps forward the same way with a strict &gt; and ascending order, so codigo 20 with workers
    ''' 5, 12 and 30 yields 30, and codigo 30 yields Nothing.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As PCMSOExamesOcupacionais
        Dim exames As PCMSOExamesOcupacionais
        Try
            Dim sql As String
            sql = "SELECT E.ID, E.IDProfissionalSaude, E.Trabalhador AS Codigo, E.TipoExame, E.DataExame, E.Resultado " & _
                  "FROM PCMSOExamesOcupacionais E " & _
                  "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.DELETADO IS NULL AND E.Trabalhador > @codigo " & _
                  "ORDER BY E.Trabalhador ASC"
            exames = banco.Query(Of PCMSOExamesOcupacionais)(sql, New With {Empresa, Firma, codigo}).FirstOrDefault

            Return exames
        Catch ex As Exception
            MsgBox("Erro ao carregar o Próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists every active exam of the firm with display text, ordered by worker; the INNER JOINs
    ''' drop any exam whose professional is missing from ProfissionalSaude or whose worker has no
    ''' AFPAI09 row with the same company, firm and CHAPA.
    ''' </summary>
    Public Function ListExamesocupacionais() As List(Of PCMSOExamesOcupacionais)
        Try
            Dim exames As List(Of PCMSOExamesOcupacionais)
            Dim sql As String
            ' The CASE expressions turn codes into labels, so TipoExame 9 reads '9 - Exame médico
            ' demissional' and Resultado 2 reads '2 - Inapto'; a code outside the listed values
            ' gives a null description.
            sql = "SELECT DISTINCT E.Trabalhador AS Codigo, E.ID, " & _
                  "E.IDProfissionalSaude, " & _
                  "CONVERT ( VARCHAR (10), E.IDProfissionalSaude ) + ' - ' + PS.NOME AS DescricaoMedico, " & _
                  "CONVERT (VARCHAR(10), E.Trabalhador) + ' - ' + A9.NOME AS DescricaoTrabalhador, " & _
                  "E.TipoExame, CASE WHEN E.TipoExame = 0 THEN '0 - Exame médico admissional' WHEN E.TipoExame = 1 THEN '1 - Exame médico periódico, conforme NR7 do MTb e/ou planejamento do PCMSO' WHEN E.TipoExame = 2 THEN '2 - Exame médico de retorno ao trabalho' WHEN E.TipoExame = 3 THEN '3 - Exame médico de mudança de função' WHEN E.TipoExame = 4 THEN '4 - Exame médico de monitoração pontual, não enquadrado nos demais casos' WHEN E.TipoExame = 9 THEN '9 - Exame médico demissional' END AS DescricaoTipoExame, " & _
                  "E.DataExame, E.Resultado, " & _
                  "CASE WHEN E.Resultado = 1 THEN '1 - Apto' WHEN E.Resultado = 2 THEN '2 - Inapto' END AS DescricaoResultado " & _
                  "FROM PCMSOExamesOcupacionais E " & _
                  "INNER JOIN ProfissionalSaude PS ON PS.ID = E.IDProfissionalSaude " & _
                  "INNER JOIN AFPAI09 A9 ON A9.CODEMP = E.CODEMP AND A9.CODFIRMA = E.CODFIRMA AND A9.CHAPA = E.Trabalhador " & _
                  "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.DELETADO IS NULL " & _
                  "ORDER BY E.Trabalhador"

            exames = banco.Query(Of PCMSOExamesOcupacionais)(sql, New With {Empresa, Firma}).ToList

            Return exames
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same joins and labels as ListExamesocupacionais, limited to one worker and with no ORDER BY,
    ''' so the row order is left to the database; an error returns Nothing rather than an empty
    ''' list.
    ''' </summary>
    Public Function List(codigo As Integer) As List(Of PCMSOExamesOcupacionais)
        Try
            Dim exames As List(Of PCMSOExamesOcupacionais)
            Dim sql As String
            sql = "SELECT E.ID, E.IDProfissionalSaude, " & _
                  "CONVERT ( VARCHAR (10), E.IDProfissionalSaude ) + ' - ' + PS.NOME AS DescricaoMedico, " & _
                  "E.Trabalhador AS Codigo, " & _
                  "CONVERT (VARCHAR(10), E.Trabalhador) + ' - ' + A9.NOME AS DescricaoTrabalhador, " & _
                  "E.TipoExame, CASE WHEN E.TipoExame = 0 THEN '0 - Exame médico admissional' WHEN E.TipoExame = 1 THEN '1 - Exame médico periódico, conforme NR7 do MTb e/ou planejamento do PCMSO' WHEN E.TipoExame = 2 THEN '2 - Exame médico de retorno ao trabalho' WHEN E.TipoExame = 3 THEN '3 - Exame médico de mudança de função' WHEN E.TipoExame = 4 THEN '4 - Exame médico de monitoração pontual, não enquadrado nos demais casos' WHEN E.TipoExame = 9 THEN '9 - Exame médico demissional' END AS DescricaoTipoExame, " & _
                  "E.DataExame, E.Resultado, " & _
                  "CASE WHEN E.Resultado = 1 THEN '1 - Apto' WHEN E.Resultado = 2 THEN '2 - Inapto' END AS DescricaoResultado " & _
                  "FROM PCMSOExamesOcupacionais E " & _
                  "INNER JOIN ProfissionalSaude PS ON PS.ID = E.IDProfissionalSaude " & _
                  "INNER JOIN AFPAI09 A9 ON A9.CODEMP = E.CODEMP AND A9.CODFIRMA = E.CODFIRMA AND A9.CHAPA = E.Trabalhador " & _
                  "WHERE E.CODEMP = @Empresa AND E.CODFIRMA = @Firma AND E.Trabalhador = @Codigo AND E.DELETADO IS NULL"

            exames = banco.Query(Of PCMSOExamesOcupacionais)(sql, New With {Empresa, Firma, codigo}).ToList

            Return exames
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(exames As PCMSOExamesOcupacionais) As Boolean
        Try
            ' The audit time comes from the client clock in 24-hour form, as ISO 8601 text
            ' that the server reads the same under any date format.
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Company and firm go into the text from the inherited values, while the worker,
            ' professional, exam type, date and result come from the object; DELETADO is not
            ' listed, so the new row starts active.
            Dim sql = "INSERT INTO PCMSOExamesOcupacionais ( " & _
                      "CODEMP, " & _
                      "CODFIRMA, " & _
                      "Trabalhador, " & _
                      "IDProfissionalSaude, " & _
                      "TipoExame, " & _
                      "DataExame, " & _
                      "Resultado, " & _
                      "USUARIO, " & _
                      "MAQUINA, " & _
                      "DATAHORA " & _
                      ") " & _
                      "VALUES ( " & _
                      "" & Empresa & ", " & _
                      "" & Firma & ", " & _
                      "@Codigo, " & _
                      "@IDProfissionalSaude, " & _
                      "@TipoExame, " & _
                      "@DataExame, " & _
                      "@Resultado, " & _
                      "@UsuarioLogado, " & _
                      "'" & System.Environment.MachineName & "', " & _
                      "'" & datahora & "' " & _
                      ")"

            ' DynamicParameters built from the object exposes its properties as @Codigo,
            ' @IDProfissionalSaude and the rest, and the logged-in user is added as an extra
            ' parameter.
            Dim parametros As New DynamicParameters(exames)
            parametros.Add("UsuarioLogado", Usuario)

            banco.Execute(sql, parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the exam fields and the audit user, machine and time of the row whose ID matches,
    ''' limited to the current company and firm; when no row matches, nothing changes and True is
    ''' still returned.
    ''' </summary>
    Public Function Update(exames As PCMSOExamesOcupacionais) As Boolean
        Try
            Dim datahora = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim sql = "UPDATE PCMSOExamesOcupacionais SET " & _
                      "Trabalhador = @Codigo, " & _
                      "IDProfissionalSaude = @IDProfissionalSaude, " & _
                      "TipoExame = @TipoExame, " & _
                      "DataExame = @DataExame, " & _
                      "Resultado = @Resultado, " & _
                      "USUARIO = @UsuarioLogado, " & _
                      "MAQUINA = '" & System.Environment.MachineName & "', " & _
                      "DATAHORA = '" & datahora & "' " & _
                      "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID"

            Dim parametros As New DynamicParameters(exames)
            parametros.Add("UsuarioLogado", Usuario)

            banco.Execute(sql, parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks the row with the object's ID as deleted by setting DELETADO to 1, after which the Get
    ''' and List queries skip it; only ID is read from the object.
    ''' </summary>
    Public Function DeleteUpdate(exames As PCMSOExamesOcupacionais) As Boolean
        Try
            Dim sql = "UPDATE PCMSOExamesOcupacionais SET DELETADO = 1 " & _
                      "WHERE ID = @ID"

            banco.Execute(sql, exames)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns how many active rows carry this ID, so 0 or 1 since ID is the primary key; an error
    ''' returns 1, the same as a found row.
    ''' </summary>
    Public Function VerificaID(ID As Integer) As Integer
        Try
            Dim sql As String
            sql = "SELECT COUNT(*) FROM PCMSOExamesOcupacionais WHERE DELETADO IS NULL AND ID = @ID"

            Dim valor As Integer = banco.Query(Of Integer)(sql, New With {Key .ID = ID}).SingleOrDefault

            Return valor
        Catch ex As Exception
            Return 1
        End Try
    End Function
End Class

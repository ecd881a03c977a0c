' Stores and reads ExamesToxicologicos rows through Dapper calls on banco, scoping them by Empresa
' and Firma: a row-count probe and a CREATE TABLE prepare the table, Insert, Update and
' DeleteUpdate write rows, and the Get methods step through live rows in CHAPA order. Deletion
' only sets DELETADO = 1, and every read filters on DELETADO IS NULL, so deleted rows vanish from
' lists and navigation. No method lets an exception escape; failures become False, Nothing or 1,
' sometimes after a message box, so callers must check return values.
Imports System.Data.SqlClient
Imports Dapper
Imports MySql.Data.MySqlClient

Public Class ExameToxicologicoBusiness

    Inherits Connection

    ''' <summary>
    ''' Yields True only when at least one row has CODEMP equal to Empresa; any exception, such as
    ''' the table not existing yet, also yields False, so False cannot tell a missing table from one
    ''' with no rows for this Empresa.
    ''' </summary>
    Public Function VerificaTabelaExamesToxicologicos() As Boolean

        Try

            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM ExamesToxicologicos WHERE CODEMP = " & Empresa & "").FirstOrDefault

            Return If(retorno = 0, False, True)

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' The composite key (ID, CODEMP, CODFIRMA) has ID numbered by IDENTITY from 1 in steps of 1.
    ''' DELETADO is nullable and Insert never sets it, which is how new rows count as live. Running
    ''' this on a table that already exists throws inside the Try and yields False.
    ''' </summary>
    Public Function CreateTableExamesToxicologicos() As Boolean

        Try

            banco.Execute("CREATE TABLE ExamesToxicologicos ( ID INT NOT NULL IDENTITY (1, 1), CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, CHAPA bigint, " &
                          "DataExame DateTime, CodigoExame nvarchar (11), IDLaboratorio INT, IDProfissionalSaude INT, Recusou nvarchar (1), " &
                          "DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime " &
                          "PRIMARY KEY (ID, CODEMP, CODFIRMA))")

            Return True
        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Counts live rows for this Empresa and Firma whose CHAPA equals codigo, so a result above
    ''' zero means the code is already taken. On failure it shows a message and returns 1, which a
    ''' caller testing for nonzero reads as "already used".
    ''' </summary>
    Public Function VerificaCodigo(codigo As String) As Integer

        Try

            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM ExamesToxicologicos WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND CHAPA = @Codigo", New With {.Empresa = Empresa, .Firma = Firma, .Codigo = codigo}).SingleOrDefault

        Catch ex As Exception
            MsgBox("Erro ao verificar CNPJ!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' ID is left to IDENTITY and DELETADO stays NULL, so the new row is immediately visible to
    ''' List and the Get methods. USUARIO comes from Usuario and MAQUINA from the local machine
    ''' name. Any exception is discarded and reported only as False.
    ''' </summary>
    Public Function Insert(exame As ExameToxicologico) As Boolean

        Try

            ' This is local machine time sent as ISO 8601 text, read the same under any date
            ' format.
            Dim dataRole As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros = New With {.Codigo = exame.Codigo, .DataExame = exame.DataExame, .CodigoExame = exame.CodigoExame,
                                       .IDLaboratorio = exame.IDLaboratorio, .IDProfissionalSaude = exame.IDProfissionalSaude, .Recusou = exame.Recusou,
                                       .UsuarioRegistro = Usuario, .MaquinaRegistro = Environment.MachineName, .DataHoraRegistro = dataRole}

            banco.Execute("INSERT INTO ExamesToxicologicos ( CODEMP, CODFIRMA, CHAPA, DataExame, CodigoExame, IDLaboratorio, IDProfissionalSaude, Recusou, USUARIO, MAQUINA, DATAHORA ) VALUES ( " & Empresa & "," & Firma & ", @Codigo, @DataExame, @CodigoExame, @IDLaboratorio, @IDProfissionalSaude, @Recusou, @UsuarioRegistro, @MaquinaRegistro, @DataHoraRegistro )", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Rewrites every data column and the USUARIO, MAQUINA and DATAHORA stamps of the row with
    ''' exame.ID inside this Empresa and Firma, so the previous audit stamp is lost. DELETADO is not
    ''' touched, so a deleted row stays deleted. True only means no exception occurred; Execute does
    ''' not throw when no row matches.
    ''' </summary>
    Public Function Update(exame As ExameToxicologico) As Boolean

        Try

            ' The same stamp format as Insert, so DATAHORA ends up holding the time of the last
            ' edit.
            Dim dataRole As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros = New With {.Codigo = exame.Codigo, .DataExame = exame.DataExame, .CodigoExame = exame.CodigoExame,
                                       .IDLaboratorio = exame.IDLaboratorio, .IDProfissionalSaude = exame.IDProfissionalSaude, .Recusou = exame.Recusou,
                                       .ID = exame.ID, .UsuarioRegistro = Usuario, .MaquinaRegistro = Environment.MachineName, .DataHoraRegistro = dataRole}

            banco.Execute("UPDATE ExamesToxicologicos SET CHAPA = @Codigo, DataExame = @DataExame, CodigoExame = @CodigoExame, IDLaboratorio = @IDLaboratorio, IDProfissionalSaude = @IDProfissionalSaude, Recusou = @Recusou, USUARIO = @UsuarioRegistro, MAQUINA = @MaquinaRegistro, DATAHORA = @DataHoraRegistro WHERE CODEMP = " & Empresa & " AND	CODFIRMA = " & Firma & " AND ID = @ID ", parametros)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function DeleteUpdate(exame As ExameToxicologico) As Boolean

        Try

            banco.Execute("UPDATE ExamesToxicologicos SET DELETADO = 1 WHERE ID = @ID", exame)

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Returns display rows ordered by CHAPA, or Nothing on error versus an empty list when there
    ''' are no rows, so callers must handle both. The INNER JOIN drops exams whose CHAPA has no
    ''' AFPAI09 row for the same CODEMP and CODFIRMA. The LEFT JOINs keep exams without a laboratory
    ''' or professional, though their description columns then come back NULL because concatenating
    ''' NULL yields NULL.
    ''' </summary>
    Public Function List() As List(Of ExameToxicologico)

        Try

            ' Each description joins an identifier and a name with " - "; for example, CHAPA 123
            ' with NOME "ANA" gives "123 - ANA". Laboratorios is matched on ID only,
            ' ProfissionalSaude also on CODEMP and CODFIRMA.
            Dim lista As List(Of ExameToxicologico) = banco.Query(Of ExameToxicologico)("SELECT E.ID, CONVERT (VARCHAR(10), E.CHAPA) + ' - ' + A9.NOME AS CodigoDescricao, E.DataExame, E.CodigoExame, " &
                                                                                        "E.IDLaboratorio, L.CNPJ + ' - ' + L.RazaoSocial AS LaboratorioDescricao, " &
                                                                                        "CONVERT ( VARCHAR (10), E.IDProfissionalSaude ) + ' - ' + P.NOME AS ProfissionalSaudeDescricao, " &
                                                                                        "E.Recusou " &
                                                                                        "FROM ExamesToxicologicos E " &
                                                                                        "INNER JOIN AFPAI09 A9 " &
                                                                                        "ON A9.CODEMP = E.CODEMP AND A9.CODFIRMA = E.CODFIRMA AND A9.CHAPA = E.CHAPA " &
                                                                                        "LEFT JOIN Laboratorios L ON L.ID = E.IDLaboratorio " &
                                                                                        "LEFT JOIN ProfissionalSaude P ON P.CODEMP = E.CODEMP AND P.CODFIRMA = E.CODFIRMA AND P.ID = E.IDProfissionalSaude " &
                                                                                        "WHERE E.CODEMP = @EMPRESA AND E.CODFIRMA = @FIRMA AND E.DELETADO IS NULL " &
                                                                                        "ORDER BY E.CHAPA", New With {.empresa = Empresa, .firma = Firma}).ToList

            Return lista

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Aliasing CHAPA AS Codigo lets Dapper fill the Codigo property that Insert and Update read
    ''' back. Nothing is returned both when no live row has that CHAPA and on error, with no
    ''' message.
    ''' </summary>
    Public Function GetExame(codigo As String) As ExameToxicologico

        Try

            Dim exame As ExameToxicologico = banco.Query(Of ExameToxicologico)("SELECT ID, CHAPA AS Codigo, DataExame, CodigoExame, IDLaboratorio, IDProfissionalSaude, Recusou " &
                                                                               "FROM ExamesToxicologicos " &
                                                                               "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND CHAPA = @Codigo AND DELETADO IS NULL",
                                                                                    New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).FirstOrDefault

            Return exame

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Sorting CHAPA descending and taking the first row gives the highest live CHAPA. Unlike
    ''' GetFirst, it returns Nothing silently on error.
    ''' </summary>
    Public Function GetLast() As ExameToxicologico

        Try

            Dim exame As ExameToxicologico = banco.Query(Of ExameToxicologico)("SELECT ID, CHAPA AS Codigo, DataExame, CodigoExame, IDLaboratorio, IDProfissionalSaude, Recusou " &
                                                                               "FROM ExamesToxicologicos " &
                                                                               "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY CHAPA DESC",
                                                                                    New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault

            Return exame

        Catch ex As Exception

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Sorting CHAPA ascending gives the lowest live record; an empty table returns Nothing without
    ''' a message, while an error shows one.
    ''' </summary>
    Public Function GetFirst() As ExameToxicologico

        Try

            Dim exame As ExameToxicologico = banco.Query(Of ExameToxicologico)("SELECT ID, CHAPA AS Codigo, DataExame, CodigoExame, IDLaboratorio, IDProfissionalSaude, Recusou " &
                                                                               "FROM ExamesToxicologicos " &
                                                                               "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY CHAPA ASC",
                                                                                    New With {.empresa = Empresa, .firma = Firma}).FirstOrDefault

            Return exame

        Catch ex As Exception

            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Filtering CHAPA below codigo and sorting descending picks the nearest lower record: with
    ''' live CHAPAs 10, 20 and 30 and codigo 25 the result is 20, and with codigo 10 it is Nothing,
    ''' which a caller can treat as already at the first record.
    ''' </summary>
    Public Function GetPrevious(codigo As String) As ExameToxicologico

        Try

            Dim exame As ExameToxicologico = banco.Query(Of ExameToxicologico)("SELECT ID, CHAPA AS Codigo, DataExame, CodigoExame, IDLaboratorio, IDProfissionalSaude, Recusou " &
                                                                               "FROM ExamesToxicologicos " &
                                                                               "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma  AND DELETADO IS NULL AND CHAPA < @codigo " &
                                                                               "ORDER BY CHAPA DESC",
                                                                                    New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).FirstOrDefault

            Return exame

        Catch ex As Exception

            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Information)

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Mirror of GetPrevious: CHAPA above codigo, sorted ascending, so with CHAPAs 10, 20 and 30
    ''' codigo 25 gives 30 and codigo 30 gives Nothing.
    ''' </summary>
    Public Function GetNext(codigo As String) As ExameToxicologico

        Try

            Dim exame As ExameToxicologico = banco.Query(Of ExameToxicologico)("SELECT ID, CHAPA AS Codigo, DataExame, CodigoExame, IDLaboratorio, IDProfissionalSaude, Recusou " &
                                                                               "FROM ExamesToxicologicos  " &
                                                                               "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND CHAPA > @codigo " &
                                                                               "ORDER BY CHAPA ASC",
                                                                                    New With {.empresa = Empresa, .firma = Firma, .codigo = codigo}).FirstOrDefault

            Return exame

        Catch ex As Exception

            MsgBox("Erro ao carregar proximo registro!", MsgBoxStyle.Information)

            Return Nothing

        End Try

    End Function

End Class

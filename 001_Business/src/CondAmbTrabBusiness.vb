' Reads and writes AmbienteTrabalhoCondicoes rows for the company and firm held in [Shared],
' through the banco connection inherited from Connection. It covers creating and checking the
' table, moving first/last/previous/next by ID, listing with the linked AmbienteTrabalho
' description, and inserting, updating or soft-deleting rows. Reads filter on DELETADO IS NULL, so
' a row marked by DeleteUpdate drops out of navigation, lists and duplicate counts. Every method
' catches its own exceptions and reports failure as False, Nothing or -1, some also showing a
' message box, so callers must check return values instead of catching errors.
Imports Dapper
Imports System.Data.SqlClient

Public Class CondAmbTrabBusiness
    Inherits Connection

    Public Function VerificaTabelaAmbienteTrabalhoCondicoes() As Boolean

        Try

            ' The Integer count becomes the Boolean result: any non-zero count gives True and zero
            ' gives False. If the table does not exist the query throws and the Catch also returns
            ' False, so an empty table and a missing table look the same to the caller.
            Dim result = banco.Query(Of Integer)("SELECT COUNT(*) FROM AmbienteTrabalhoCondicoes WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").FirstOrDefault

            Return result

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Function CreateTableAmbienteTrabalhoCondicoes() As Boolean

        Try

            ' The key is the pair (ID, IDAmbienteTrabalho), with ID filled by the identity seed.
            ' DELETADO is left NULL on insert, and NULL is what every read treats as an active
            ' row. Running this when the table already exists throws, and the method returns
            ' False.
            banco.Execute("CREATE TABLE AmbienteTrabalhoCondicoes ( " &
                          "ID INT NOT NULL IDENTITY (1, 1), " &
                          "CODEMP INT NOT NULL, " &
                          "CODFIRMA INT NOT NULL, " &
                          "IDAmbienteTrabalho INT, " &
                          "DELETADO BIT, " &
                          "MAQUINA VARCHAR (50) NOT NULL, " &
                          "USUARIO VARCHAR (50) NOT NULL, " &
                          "DATAHORA datetime " &
                          "PRIMARY KEY (ID, IDAmbienteTrabalho))")

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Function GeraCodigo() As Nullable(Of Integer)
        Try
            ' MAX over no matching rows yields NULL, so this returns Nothing for a company and
            ' firm with no rows yet. Given IDs 3 and 7 it returns 7. The -1 from the Catch lets a
            ' caller tell a failed query apart from an empty table.
            Dim retorno As Nullable(Of Integer) = banco.Query(Of Nullable(Of Integer))("SELECT MAX(ID) FROM AmbienteTrabalhoCondicoes WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").SingleOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", vbCritical)
            Return -1
        End Try
    End Function

    Public Function GetCondicoes(ByVal codigo As Integer) As CondAmbTrab
        Try
            ' Returns the active row with exactly this ID, or Nothing when it is absent or
            ' soft-deleted. Only ID and IDAmbienteTrabalho are selected, so other CondAmbTrab
            ' properties keep their defaults.
            Dim retorno = banco.Query(Of CondAmbTrab)("SELECT ID, IDAmbienteTrabalho FROM AmbienteTrabalhoCondicoes WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ID = @CODIGO AND DELETADO IS NULL ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, codigo}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As CondAmbTrab
        Try
            ' Descending order plus FirstOrDefault picks the highest active ID, or Nothing when
            ' the company and firm have no active rows.
            Dim retorno = banco.Query(Of CondAmbTrab)("SELECT ID, IDAmbienteTrabalho FROM AmbienteTrabalhoCondicoes WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As CondAmbTrab
        Try
            ' Ascending order picks the lowest active ID. This is the counterpart of GetLast.
            Dim retorno = banco.Query(Of CondAmbTrab)("SELECT ID, IDAmbienteTrabalho FROM AmbienteTrabalhoCondicoes WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(ByVal codigo As Integer) As CondAmbTrab
        Try
            ' Picks the highest active ID strictly below codigo. With active IDs 2, 5 and 9,
            ' codigo 9 gives 5 and codigo 2 gives Nothing. Deleted IDs in between are skipped.
            Dim retorno = banco.Query(Of CondAmbTrab)("SELECT ID, IDAmbienteTrabalho FROM AmbienteTrabalhoCondicoes WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID < @codigo ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, codigo}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", vbCritical)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(ByVal codigo As Integer) As CondAmbTrab
        Try
            ' Picks the lowest active ID strictly above codigo. With active IDs 2, 5 and 9, codigo
            ' 5 gives 9 and codigo 9 gives Nothing.
            Dim retorno = banco.Query(Of CondAmbTrab)("SELECT ID, IDAmbienteTrabalho FROM AmbienteTrabalhoCondicoes WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID > @codigo ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, codigo}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            MsgBox("Erro ao carregar o Próximo registro!", vbCritical)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of CondAmbTrab)
        Try
            ' The inner join drops any row whose IDAmbienteTrabalho has no AmbienteTrabalho.Codigo
            ' match. The label is the ID converted to text, then " - ", then the description, so
            ' ID 12 gives "12 - " plus its Descricao. An error returns Nothing rather than an
            ' empty list.
            Dim aux = banco.Query(Of CondAmbTrab)("SELECT A.ID, A.IDAmbienteTrabalho, " &
            "CONVERT ( VARCHAR (10), A.IDAmbienteTrabalho ) + ' - ' + T.Descricao AS DescricaoIDAmbienteTrabalho " &
            "FROM AmbienteTrabalhoCondicoes A " &
            "INNER JOIN AmbienteTrabalho T ON T.Codigo = A.IDAmbienteTrabalho " &
            "WHERE A.CODEMP = @Empresa AND A.CODFIRMA = @Firma AND A.DELETADO IS NULL " &
            "ORDER BY A.ID", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList
            Return aux
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal condicoes As CondAmbTrab) As Boolean
        Try
            ' The timestamp is formatted with the invariant culture in the ISO form with a T
            ' separator and inlined as a literal. SQL Server reads that form the same way under
            ' any language or DATEFORMAT setting, so machine regional settings do not change the
            ' stored date.
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters exposes the object's properties, such as IDAmbienteTrabalho,
            ' alongside the added log values. CODEMP and CODFIRMA come from [Shared] and not from
            ' the object, and ID is left to the identity column.
            Dim parametros As New DynamicParameters(condicoes)
            parametros.Add("UsuarioLog", [Shared].Usuario)
            parametros.Add("MaquinaLog", Environment.MachineName)
            banco.Execute("INSERT INTO AmbienteTrabalhoCondicoes ( " &
                          "CODEMP, " &
                          "CODFIRMA, " &
                          "IDAmbienteTrabalho, " &
                          "USUARIO, " &
                          "MAQUINA, " &
                          "DATAHORA ) " &
                          "VALUES ( " &
                          "" & [Shared].Empresa & ", " &
                          "" & [Shared].Firma & ", " &
                          "@IDAmbienteTrabalho, " &
                          "@UsuarioLog, " &
                          "@MaquinaLog, " &
                          "'" & datahora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal condicoes As CondAmbTrab) As Boolean
        Try
            Dim datahora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(condicoes)
            parametros.Add("UsuarioLog", [Shared].Usuario)
            parametros.Add("MaquinaLog", Environment.MachineName)
            ' The row is matched on @ID from the object together with the current company and
            ' firm. DELETADO is not touched. True is returned even when no row matched, because
            ' the affected-row count from Execute is ignored.
            banco.Execute("UPDATE AmbienteTrabalhoCondicoes SET " &
                          "IDAmbienteTrabalho = @IDAmbienteTrabalho, " &
                          "USUARIO = @UsuarioLog, " &
                          "MAQUINA = @MaquinaLog, " &
                          "DATAHORA = '" & datahora & "' " &
                          "WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ID = @ID", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DeleteUpdate(ByVal condicoes As CondAmbTrab) As Boolean
        Try
            ' This is a soft delete: the row stays in the table, but every read here filters it
            ' out. The match is on ID alone, with no company or firm condition.
            banco.Execute("UPDATE AmbienteTrabalhoCondicoes SET DELETADO = 1 WHERE ID = @ID", condicoes)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With no declared return type, this returns an Integer count of active rows in this company
    ''' and firm that point at the given IDAmbienteTrabalho, or False on error. A non-zero count
    ''' means an active link to that ambiente already exists.
    ''' </summary>
    Public Function VerificaRegistro(ByVal IDAmbienteTrabalho As String)
        Try
            Dim retorno As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AmbienteTrabalhoCondicoes WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND IDAmbienteTrabalho = @IDAmbienteTrabalho AND DELETADO IS NULL",
                                                      New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .IDAmbienteTrabalho = IDAmbienteTrabalho}).FirstOrDefault
            Return retorno
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

' Keeps the training managers in the RespTreinamentos table: name, CPF, nationality code, type
' code, education and a CBO code. Each row is scoped by the Empresa and Firma values inherited
' from Connection. Besides saving and listing, it supports browsing one record at a time.
' GetFirst, GetLast, GetPrevious and GetNext walk the active rows in ID order from a current ID.
' Deletion only sets DELETADO, and every read except GetNome skips flagged rows. Errors come back
' as Nothing, False, "" or -1, and some methods show a message box first.
Imports Dapper

Public Class ResponsavelTreinamentoBusiness
     Inherits Connection

    Public Function VerificaTabelaRespTreinamentos() As Boolean

        Try

            Dim sNF As Integer

            ' Any count above zero converts to True. Zero rows for the company gives False, and so
            ' does a missing table that makes the query fail.
            sNF = banco.Query(Of Integer)("SELECT COUNT(*) FROM RespTreinamentos WHERE CODEMP = " & Empresa & "").FirstOrDefault
            Return sNF

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function CreateTableRespTreinamentos() As Boolean

        Try
            ' Nacionalidade and Tipo are one-character text holding the codes that List turns into
            ' labels. DELETADO starts NULL, which marks new rows as active.
            banco.Execute("CREATE TABLE RespTreinamentos ( ID INT NOT NULL IDENTITY (1, 1), CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, " &
                          "Nome nvarchar (70), CPF nvarchar (11), Nacionalidade nvarchar (1), Tipo nvarchar (1), Formacao nvarchar (255), CBO nvarchar (6), " &
                          "DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function GeraCodigo() As Integer?

        Try
            Dim sCodigo As Integer?
            ' MAX over no rows is NULL, so a company and firm with no entries get Nothing. -1
            ' follows an error message.
            sCodigo = banco.Query(Of Integer?)("SELECT MAX(ID) FROM RespTreinamentos WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").SingleOrDefault
            Return sCodigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    Public Function GetResponsavelTreinamento(codigo As Integer) As ResponsavelTreinamento

        Try
            ' At most one row can match the ID, so the ORDER BY does not change the result.
            ' Nothing comes back when the ID is flagged, belongs to another firm or does not
            ' exist.
            Return banco.Query(Of ResponsavelTreinamento)("SELECT ID, Nome, CPF, Nacionalidade, Tipo, Formacao, CBO FROM RespTreinamentos " &
                                                          "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ID = @CODIGO AND DELETADO IS NULL " &
                                                          "ORDER BY ID DESC", New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function GetNome(codigo As String) As String

        Try
            ' Unlike the other reads, this does not test DELETADO, so a flagged record still gives
            ' its name. An unknown ID gives Nothing.
            Return banco.Query(Of String)("SELECT Nome FROM RespTreinamentos WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ID = @CODIGO", New With {Empresa, Firma, codigo}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar nome do funcionario!", MsgBoxStyle.Critical, "GetNome")
            Return ""
        End Try

    End Function

    Public Function GetLast() As ResponsavelTreinamento

        Try
            ' The highest active ID sorts first, so FirstOrDefault returns the last record. With
            ' no active rows the result is Nothing, and errors also give Nothing, without a
            ' message.
            Return banco.Query(Of ResponsavelTreinamento)("SELECT ID, Nome, CPF, Nacionalidade, Tipo, Formacao, CBO FROM RespTreinamentos " &
                                                          "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL " &
                                                          "ORDER BY ID DESC", New With {Empresa, Firma}).FirstOrDefault

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function GetFirst() As ResponsavelTreinamento

        Try
            ' Ascending order makes FirstOrDefault return the lowest active ID, or Nothing when
            ' none exist.
            Return banco.Query(Of ResponsavelTreinamento)("SELECT ID, Nome, CPF, Nacionalidade, Tipo, Formacao, CBO FROM RespTreinamentos " &
                                                          "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL " &
                                                          "ORDER BY ID ASC", New With {Empresa, Firma}).FirstOrDefault

        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function GetPrevious(codigo As Integer) As ResponsavelTreinamento

        Try
            ' Only strictly lower IDs are kept, sorted descending, so the nearest one before the
            ' current record wins. With active IDs 3, 5 and 9, codigo 5 gives 3, while codigo 3
            ' gives Nothing, which marks the start.
            Return banco.Query(Of ResponsavelTreinamento)("SELECT ID, Nome, CPF, Nacionalidade, Tipo, Formacao, CBO FROM RespTreinamentos " &
                                                          "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID < @codigo " &
                                                          "ORDER BY ID DESC", New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function GetNext(codigo As Integer) As ResponsavelTreinamento

        Try
            ' Mirrors GetPrevious. With active IDs 3, 5 and 9, codigo 5 gives 9, while codigo 9
            ' gives Nothing, which marks the end.
            Return banco.Query(Of ResponsavelTreinamento)("SELECT ID, Nome, CPF, Nacionalidade, Tipo, Formacao, CBO FROM RespTreinamentos " &
                                                          "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID > @codigo " &
                                                          "ORDER BY ID ASC", New With {Empresa, Firma, codigo}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o Próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of ResponsavelTreinamento)

        Try

            Dim comando As String

            ' Codes 1 and 2 get descriptive labels, and any other value leaves the description
            ' NULL. The inner join on CBO drops entries whose code has no match in that table.
            ' DescricaoCBO joins the code, " - " and the description.
            comando = "SELECT R.ID, R.Nome, R.CPF, R.Nacionalidade, CASE WHEN R.Nacionalidade = 1 THEN '1 - Brasileiro' " &
                                "WHEN R.Nacionalidade = 2 THEN '2 - Estrangeiro' END AS DescricaoNacionalidade, R.Tipo, " &
                            "CASE WHEN R.Tipo = 1 THEN '1 - Profissional empregado do declarante' WHEN R.Tipo = 2 THEN '2 - Profissional sem vinculo de emprego/estatutário com o declarante' " &
                            "END AS DescricaoTipo, R.Formacao, R.CBO, " &
                            "R.CBO + ' - ' + C.DESCRICAO AS DescricaoCBO " &
                            "FROM RespTreinamentos R " &
                              "INNER JOIN CBO C ON C.CODIGO = R.CBO " &
                            "WHERE R.CODEMP = @Empresa AND R.CODFIRMA = @Firma AND R.DELETADO IS NULL " &
                            "ORDER BY R.ID"

            Return banco.Query(Of ResponsavelTreinamento)(comando, New With {Empresa, Firma}).ToList

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function Insert(responsavel As ResponsavelTreinamento) As Boolean

        Try

            ' The time comes from the workstation clock, as ISO 8601 text read the same under
            ' any date format.
            Dim sData As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Property values of the object fill the @ parameters, and Usuario is added. Company,
            ' firm, machine name and time are placed directly in the SQL text.
            Dim parametros As New DynamicParameters(responsavel)
            parametros.Add("Usuario", Usuario)

            banco.Execute("INSERT INTO RespTreinamentos ( CODEMP, CODFIRMA, Nome, CPF, Nacionalidade, Tipo, Formacao, CBO, USUARIO, MAQUINA, DATAHORA ) VALUES ( " & Empresa & ", " & Firma & ", @Nome, @CPF, @Nacionalidade, @Tipo, @Formacao, @CBO, @Usuario, '" & Environment.MachineName & "', '" & sData & "' )", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(responsavel As ResponsavelTreinamento) As Boolean

        Try

            Dim sData As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(responsavel)
            parametros.Add("Usuario", Usuario)

            ' Only the row with this ID in the current company and firm changes. True means the
            ' statement ran, even when no row matched.
            banco.Execute("UPDATE RespTreinamentos SET Nome = @Nome, CPF = @CPF, Nacionalidade = @Nacionalidade, Tipo = @Tipo, Formacao = @Formacao, CBO = @CBO, USUARIO = @Usuario, MAQUINA = '" & Environment.MachineName & "', DATAHORA = '" & sData & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function DeleteUpdate(responsavel As ResponsavelTreinamento) As Boolean

        Try
            ' Flags the row instead of removing it. ID alone is enough because the primary key
            ' keeps it unique.
            banco.Execute("UPDATE RespTreinamentos SET DELETADO = 1 WHERE ID = @ID", responsavel)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

End Class

' Stores rows of the PCMSOExamesComplementares table for one worker within an
' IDPCMSOExamesOcupacionais entry, scoped to the company and firm held in the inherited Connection
' state. A presence check and a CREATE TABLE method let the table be set up on demand. List,
' Insert, Update and DeleteUpdate then read and write rows on the banco connection. No method
' removes rows: DeleteUpdate sets DELETADO to 1, and the reads keep only rows whose DELETADO is
' NULL. The model's Codigo property carries the worker number, which is stored in the Trabalhador
' column.
Imports System.Data.SqlClient
Imports Dapper

Public Class PCMSOExamesComplementaresBusiness
    Inherits Connection

    ''' <summary>
    ''' Counts this company's rows and converts the count to Boolean, so any nonzero count is True;
    ''' False covers both zero rows and a query failure, such as a missing table.
    ''' </summary>
    Public Function VerificaPCMSOExamesComplementares() As Boolean
        Try
            Dim Resultado As Integer

            Resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM PCMSOExamesComplementares WHERE CODEMP = " & Empresa & "").FirstOrDefault

            Return Resultado
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function CreateTablePCMSOExamesComplementares() As Boolean

        Try
            ' ID is an identity key filled by the server, and DELETADO stays nullable because NULL
            ' marks an active row; any failure, including an existing table, returns False.
            banco.Execute("CREATE TABLE PCMSOExamesComplementares ( " &
                          "ID INT NOT NULL IDENTITY (1, 1), " &
                          "CODEMP INT NOT NULL, " &
                          "CODFIRMA INT NOT NULL, " &
                          "Trabalhador bigint, " &
                          "IDPCMSOExamesOcupacionais bigint, " &
                          "TipoExame nvarchar (1), " &
                          "DataExame datetime, " &
                          "Procedimento nvarchar (4), " &
                          "Observacao nvarchar (999), " &
                          "Ordem nvarchar (1), " &
                          "Resultado nvarchar (1), " &
                          "DELETADO BIT, " &
                          "MAQUINA VARCHAR (50) NOT NULL, " &
                          "USUARIO VARCHAR (50) NOT NULL, " &
                          "DATAHORA datetime " &
                          "PRIMARY KEY (ID)" &
                          ")")

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the active exams for one worker and one occupational entry within the current
    ''' company and firm, in ID order, or Nothing on error.
    ''' </summary>
    Public Function List(IdOcupacionais As Integer, IDTrabalhador As Integer) As List(Of PCMSOExamesComplementares)
        Try
            Dim Resultado As List(Of PCMSOExamesComplementares)

            ' The INNER JOINs drop any exam whose Procedimento has no Tabela27 row or whose worker
            ' has no AFPAI09 row for the same company and firm. Trabalhador is aliased to Codigo
            ' to fill the model. Each CASE turns a code into display text, e.g. Resultado 2
            ' becomes '2 - Alterado', and a code outside the listed values gives a NULL
            ' description.
            Resultado = banco.Query(Of PCMSOExamesComplementares)("SELECT C.ID, " &
                                                                  "C.IDPCMSOExamesOcupacionais, " &
                                                                  "C.Trabalhador AS Codigo, " &
                                                                  "C.TipoExame, " &
                                                                  "CASE WHEN C.TipoExame = 0 THEN '0 - Exame Complementar' WHEN C.TipoExame = 1 THEN '1 - Avaliação Clínica' END AS TipoExameDescricao, " &
                                                                  "C.DataExame, " &
                                                                  "C.Procedimento, " &
                                                                  "CONVERT (VARCHAR(10), C.Procedimento) + ' - ' + T.Descricao AS ProcedimentoDescricao, " &
                                                                  "C.Observacao, " &
                                                                  "C.Ordem, " &
                                                                  "CASE WHEN C.Ordem = 1 THEN '1 - inicial' WHEN C.Ordem = 2 THEN '2 - Seguencial' END AS OrdemDescricao, " &
                                                                  "C.DataExame, " &
                                                                  "C.Resultado, " &
                                                                  "CASE WHEN C.Resultado = 1 THEN '1 - Normal' WHEN C.Resultado = 2 THEN '2 - Alterado' WHEN C.Resultado = 3 THEN '3 - Estável' WHEN C.Resultado = 4 THEN '4 - Agravamento' END AS ResultadoDescricao " &
                                                                  "FROM PCMSOExamesComplementares C " &
                                                                  "INNER JOIN [FolhaAuxiliar].[dbo].Tabela27 T ON T.CODIGO = C.Procedimento " &
                                                                  "INNER JOIN AFPAI09 A9 ON A9.CODEMP = C.CODEMP AND A9.CODFIRMA = C.CODFIRMA AND A9.CHAPA = C.Trabalhador " &
                                                                  "WHERE C.CODEMP = @Empresa AND C.CODFIRMA = @Firma AND C.Trabalhador = @IDTrabalhador AND C.IDPCMSOExamesOcupacionais = @IdOcupacionais AND C.DELETADO IS NULL ORDER BY C.ID", New With {.empresa = Empresa, .firma = Firma, .IdOcupacionais = IdOcupacionais, .IDTrabalhador = IDTrabalhador}).ToList

            Return Resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(exames As PCMSOExamesComplementares) As Boolean
        Try
            ' The invariant ISO 8601 text with a 'T' separator is read the same by SQL Server
            ' under any language or date-format setting, and it is spliced into the statement as a
            ' literal.
            Dim Agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Each model property becomes a parameter by name, so the statement's @ names must
            ' match the model; user and machine are added under their own names for the audit
            ' columns.
            Dim Parametros As New DynamicParameters(exames)
            Parametros.Add("UsuarioAtual", Usuario)
            Parametros.Add("MaquinaAtual", Environment.MachineName)

            ' CODEMP and CODFIRMA come from the inherited Empresa and Firma rather than the model,
            ' and DELETADO is omitted so the new row starts active; the server assigns ID.
            banco.Execute("INSERT INTO PCMSOExamesComplementares ( " &
                          "CODEMP, " &
                          "CODFIRMA, " &
                          "Trabalhador, " &
                          "IDPCMSOExamesOcupacionais, " &
                          "TipoExame, " &
                          "DataExame, " &
                          "Procedimento, " &
                          "Observacao, " &
                          "Ordem, " &
                          "Resultado, " &
                          "USUARIO, " &
                          "MAQUINA, " &
                          "DATAHORA " &
                          ") VALUES ( " &
                          "" & Empresa & ", " &
                          "" & Firma & ", " &
                          "@Codigo, " &
                          "@IDPCMSOExamesOcupacionais, " &
                          "@TipoExame, " &
                          "@DataExame, " &
                          "@Procedimento, " &
                          "@Observacao, " &
                          "@Ordem, " &
                          "@Resultado, " &
                          "@UsuarioAtual, " &
                          "@MaquinaAtual, " &
                          "'" & Agora & "' " &
                          ")", Parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(exames As PCMSOExamesComplementares) As Boolean
        Try
            Dim Agora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim Parametros As New DynamicParameters(exames)
            Parametros.Add("UsuarioAtual", Usuario)
            Parametros.Add("MaquinaAtual", Environment.MachineName)

            ' The row is found by ID but also limited to the current company and firm, so an ID
            ' from another company changes nothing and still returns True; CODEMP and CODFIRMA are
            ' never rewritten.
            banco.Execute("UPDATE PCMSOExamesComplementares SET " &
                          "Trabalhador = @Codigo, " &
                          "IDPCMSOExamesOcupacionais = @IDPCMSOExamesOcupacionais, " &
                          "TipoExame = @TipoExame, " &
                          "DataExame = @DataExame, " &
                          "Procedimento = @Procedimento, " &
                          "Observacao = @Observacao, " &
                          "Ordem = @Ordem, " &
                          "Resultado = @Resultado, " &
                          "USUARIO = @UsuarioAtual, " &
                          "MAQUINA = @MaquinaAtual, " &
                          "DATAHORA = '" & Agora & "' " &
                          "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID", Parametros)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function DeleteUpdate(exames As PCMSOExamesComplementares) As Boolean
        Try
            ' Soft delete by ID alone, reading only the model's ID; USUARIO, MAQUINA and DATAHORA
            ' keep the values from the last insert or update.
            banco.Execute("UPDATE PCMSOExamesComplementares SET DELETADO = 1 WHERE ID = @ID", exames)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function VerificaID(ID As Integer) As Integer
        Try
            Dim Resultado As Integer

            ' Counts active rows with this ID, giving 0 or 1 since ID is the primary key; a query
            ' failure returns 1, which reads the same as an existing row.
            Resultado = banco.Query(Of Integer)("SELECT COUNT(*) FROM PCMSOExamesComplementares WHERE DELETADO IS NULL AND ID = @Codigo", New With {.Codigo = ID}).SingleOrDefault

            Return Resultado
        Catch ex As Exception
            Return 1
        End Try
    End Function
End Class

' Reads and writes training records in the Treinamentos table through the banco connection
' inherited from Connection. Records are scoped to the company and firm held in [Shared].Empresa
' and [Shared].Firma. The setup methods check for the table and create it. GetFirst, GetLast,
' GetPrevious and GetNext step through active rows in ID order, and List returns all of them with
' a code description joined from another database. Deletion is soft: DeleteUpdate sets DELETADO,
' and each method that returns records keeps only rows where DELETADO is null. Exceptions are
' caught and turned into False, Nothing or -1, and some methods also show a message box.
Imports Dapper
Imports MySql.Data
Imports System.Windows.Forms
Imports Microsoft
Public Class TreinamentosBusiness
    Inherits Connection

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Counts this company's rows and compares the count with Nothing, which for Integer is 0. So
    ''' True means the table exists and holds at least one row for the company, while an empty table
    ''' or a failed query gives False.
    ''' </summary>
    Public Function VerificaTabelaTreinamentos() As Boolean
        Try
            Dim del = banco.Query(Of Integer)("SELECT COUNT(*) FROM Treinamentos WHERE CODEMP = " & [Shared].Empresa & "").FirstOrDefault

            Return Not del = Nothing
        Catch ex As Exception

            Return False
        End Try


    End Function
    ''' <summary>
    ''' Creates the table with an identity ID as primary key plus the audit columns MAQUINA, USUARIO
    ''' and DATAHORA; any exception, such as the table already existing, returns False.
    ''' </summary>
    Public Function CreateTableTreinamentos() As Boolean

        Try
            banco.Execute("CREATE TABLE Treinamentos ( ID INT NOT NULL IDENTITY (1, 1), CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, Descricao nvarchar (255), CodTre nvarchar (4), Observacao nvarchar (999), DataInicio datetime, DuracaoHoras nvarchar (6), Modalidade nvarchar (1), Tipo nvarchar (1), DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")

            Return True

        Catch ex As Exception
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Returns the highest ID for the current company and firm, soft-deleted rows included. MAX
    ''' yields NULL when no row matches, so SingleOrDefault gives Nothing; a failure shows a message
    ''' and returns -1.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Dim valor = banco.Query(Of Integer?)("SELECT MAX(ID) FROM Treinamentos WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & "").SingleOrDefault

            Return valor

        Catch ex As Exception

            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Fetches one active record by ID within the current company and firm, mapping the CodTre
    ''' column onto CodigoTreinamento. A deleted or unknown ID, or a failure, returns Nothing.
    ''' </summary>
    Public Function GetTreinamento(codigo As Integer) As Treinamentos

        Try
            Dim obj = banco.Query(Of Treinamentos)("SELECT ID, Descricao, CodTre AS CodigoTreinamento, Observacao, DataInicio, DuracaoHoras, Modalidade, Tipo FROM Treinamentos WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ID = @CODIGO AND DELETADO IS NULL ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault

            Return obj
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Highest-ID active record, or Nothing when there are none or the query fails; unlike
    ''' GetFirst, no message is shown on failure.
    ''' </summary>
    Public Function GetLast() As Treinamentos

        Try
            Dim obj = banco.Query(Of Treinamentos)("SELECT ID, Descricao, CodTre AS CodigoTreinamento, Observacao, DataInicio, DuracaoHoras, Modalidade, Tipo FROM Treinamentos WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault

            Return obj
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Lowest-ID active record; a failure shows a message box and returns Nothing, while an empty
    ''' set returns Nothing silently.
    ''' </summary>
    Public Function GetFirst() As Treinamentos

        Try
            Dim obj = banco.Query(Of Treinamentos)("SELECT ID, Descricao, CodTre AS CodigoTreinamento, Observacao, DataInicio, DuracaoHoras, Modalidade, Tipo FROM Treinamentos WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).FirstOrDefault

            Return obj
        Catch ex As Exception

            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Steps back to the greatest active ID below codigo: with active IDs 3, 5 and 8 and codigo 8,
    ''' the descending order puts 5 first. Before the first record it returns Nothing with no
    ''' message.
    ''' </summary>
    Public Function GetPrevious(codigo As Integer) As Treinamentos

        Try
            Dim obj = banco.Query(Of Treinamentos)("SELECT ID, Descricao, CodTre AS CodigoTreinamento, Observacao, DataInicio, DuracaoHoras, Modalidade, Tipo FROM Treinamentos WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID < @codigo ORDER BY ID DESC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault

            Return obj
        Catch ex As Exception

            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Steps forward to the smallest active ID above codigo: with active IDs 3 and 8 (5 deleted)
    ''' and codigo 3, the result is 8. Past the last record it returns Nothing.
    ''' </summary>
    Public Function GetNext(codigo As Integer) As Treinamentos

        Try
            Dim obj = banco.Query(Of Treinamentos)("SELECT ID, Descricao, CodTre AS CodigoTreinamento, Observacao, DataInicio, DuracaoHoras, Modalidade, Tipo FROM Treinamentos WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND DELETADO IS NULL AND ID > @codigo ORDER BY ID ASC", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma, .codigo = codigo}).FirstOrDefault

            Return obj
        Catch ex As Exception

            MsgBox("Erro ao carregar o Próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' A failure returns Nothing rather than an empty list, so callers see two different "no data"
    ''' results.
    ''' </summary>
    Public Function List() As List(Of Treinamentos)

        Try
            ' The inner join keeps only records whose CodTre matches a Codigo in Tabela29 of the
            ' FolhaAuxiliar database, so a record with an unmatched code is left out.
            ' DescricaoCodigoTreinamento is the code, ' - ' and that description.
            Dim obj = banco.Query(Of Treinamentos)("SELECT T.ID, T.Descricao, T.CodTre AS CodigoTreinamento, T.CodTre + ' - ' + T29.DESCRICAO AS DescricaoCodigoTreinamento, T.Observacao, T.DataInicio, T.DuracaoHoras, T.Modalidade, T.Tipo FROM Treinamentos T INNER JOIN [FolhaAuxiliar].[dbo].Tabela29 T29 ON T29.Codigo = T.CodTre WHERE T.CODEMP = @Empresa AND T.CODFIRMA = @Firma AND T.DELETADO IS NULL ORDER BY T.ID", New With {.empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList

            Return obj
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns True when the statement ran and False on any exception.
    ''' </summary>
    Public Function Insert(treinamentos As Treinamentos) As Boolean

        Try
            ' The timestamp is formatted with the invariant culture, so the DATAHORA text has the
            ' same layout whatever the machine's regional settings.
            Dim dataAtualizacao As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' DynamicParameters exposes the object's properties as named parameters; the three log
            ' values are added alongside them.
            Dim parametros As New DynamicParameters(treinamentos)
            parametros.Add("UsuarioLog", [Shared].Usuario)
            parametros.Add("MaquinaLog", Environment.MachineName)
            parametros.Add("DataHoraLog", dataAtualizacao)
            ' CODEMP and CODFIRMA come from [Shared], not from the object, and ID is left to the
            ' identity column. DELETADO stays null, so the new row is visible to the readers.
            banco.Execute("INSERT INTO Treinamentos ( CODEMP, CODFIRMA, Descricao, CodTre, Observacao, DataInicio, DuracaoHoras, Modalidade, Tipo, USUARIO, MAQUINA, DATAHORA ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @Descricao, @CodigoTreinamento, @Observacao, @DataInicio, @DuracaoHoras, @Modalidade, @Tipo, @UsuarioLog, @MaquinaLog, @DataHoraLog )", parametros)

            Return True
        Catch ex As Exception

            Return False
        End Try

    End Function

    Public Function Update(treinamentos As Treinamentos) As Boolean
        Try
            Dim dataAtualizacao As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(treinamentos)
            parametros.Add("UsuarioLog", [Shared].Usuario)
            parametros.Add("MaquinaLog", Environment.MachineName)
            parametros.Add("DataHoraLog", dataAtualizacao)
            ' Rewrites every editable column and the audit fields of the row matching the object's
            ' ID, limited to the current company and firm. The affected row count is not checked,
            ' so a missing ID still returns True.
            banco.Execute("UPDATE Treinamentos SET Descricao = @Descricao, CodTre = @CodigoTreinamento, Observacao = @Observacao, DataInicio = @DataInicio, DuracaoHoras = @DuracaoHoras, Modalidade = @Modalidade, Tipo = @Tipo, USUARIO = @UsuarioLog, MAQUINA = @MaquinaLog, DATAHORA = @DataHoraLog WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ID = @ID", parametros)

            Return True
        Catch ex As Exception

            Return False
        End Try

    End Function

    Public Function DeleteUpdate(treinamentos As Treinamentos) As Boolean
        Try
            ' Soft delete matched by ID only: DELETADO = 1 hides the row from every reader that
            ' requires DELETADO IS NULL, and the audit columns are left unchanged.
            banco.Execute("UPDATE Treinamentos SET DELETADO = 1 WHERE ID = @ID", treinamentos)

            Return True
        Catch ex As Exception

            Return False
        End Try


    End Function
End Class

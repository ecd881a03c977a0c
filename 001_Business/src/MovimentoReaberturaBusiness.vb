' Reads and writes reopening records in MovimentoReabertura through the inherited banco
' connection, using Dapper parameterized queries. Each row belongs to a period keyed by
' IDMovimento and has its own Id. GetMovimento and VerificaCodigo look rows up by the period key,
' Insert adds a row, Update rewrites one, and ListMovimentoReabertura returns every row ordered by
' Data. Errors are caught and turned into Nothing, False or a fixed count.
Imports Business.Connection
Imports Dapper

Public Class MovimentoReaberturaBusiness
    Inherits Connection

    Public Function GetMovimento(ByVal id As String) As List(Of MovimentoReabertura)

        Try

            ' An unknown period gives an empty list. Nothing comes back only when the query
            ' throws, so callers must handle both results.
            Dim listMov As List(Of MovimentoReabertura) = banco.Query(Of MovimentoReabertura)("SELECT Id,IDMovimento, motivo, Data FROM MovimentoReabertura WHERE IDMovimento = @id", New With {.id = id}).ToList

            Return listMov

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function VerificaCodigo(IDMovimento As String) As Integer

        Try

            ' COUNT(*) always yields one row, so the result is the number of reopenings for the
            ' period; for example, a period reopened twice gives 2.
            Dim cont As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM MovimentoReabertura where IDMovimento = @IDMovimento", New With {.IDMovimento = IDMovimento}).FirstOrDefault

            Return cont

        Catch ex As Exception
            ' On failure a message is shown and 1 is returned, so a caller that reads any nonzero
            ' count as an existing record treats the error the same way.
            MsgBox("Erro ao verificar Código!", vbCritical)
            Return 1
        End Try

    End Function

    Public Function Insert(movimento As MovimentoReabertura) As Boolean

        Try
            ' The stamp is ISO 8601 text (zero-padded year-month-day, 24-hour), read the same under
            ' any date format; comparing it as text also orders it by time.
            Dim DATAHORA As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The movimento's properties supply @IDMovimento, @Motivo and @Data. The user, machine
            ' and time stamp are added under their own names instead of coming from the object.
            Dim parametros As New DynamicParameters(movimento)
            parametros.Add("UsuarioReabertura", Usuario)
            parametros.Add("MaquinaReabertura", Environment.MachineName)
            parametros.Add("DataHoraReabertura", DATAHORA)
            banco.Execute("INSERT INTO MovimentoReabertura ( IDMovimento, Motivo, Data, USUARIO, MAQUINA, DATAHORA ) VALUES ( @IDMovimento, @Motivo, @Data, @UsuarioReabertura, @MaquinaReabertura, @DataHoraReabertura )", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(movimento As MovimentoReabertura) As Boolean

        Try
            ' This uses the same stamp format as Insert, so rows written by either method still
            ' sort in time order as text.
            Dim DATAHORA As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(movimento)
            parametros.Add("UsuarioReabertura", Usuario)
            parametros.Add("MaquinaReabertura", Environment.MachineName)
            parametros.Add("DataHoraReabertura", DATAHORA)
            ' The match is on the row's Id within its period, so only that reopening gets the
            ' new motive, date and stamp.
            banco.Execute("Update MovimentoReabertura SET Motivo = @Motivo, Data = @Data, USUARIO = @UsuarioReabertura, MAQUINA = @MaquinaReabertura, DATAHORA = @DataHoraReabertura WHERE Id = @Id AND IDMovimento = @IDMovimento", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function ListMovimentoReabertura() As List(Of MovimentoReabertura)
        Try

            ' Only these five columns are read, so Id and IDMovimento on the returned objects keep
            ' their default values.
            Dim listMovimentos As List(Of MovimentoReabertura) = banco.Query(Of MovimentoReabertura)("SELECT Data,Motivo,Usuario,Maquina,DataHora FROM MovimentoReabertura ORDER BY Data").ToList
            Return listMovimentos

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class

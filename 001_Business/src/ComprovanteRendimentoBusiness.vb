' Sends one income-statement record to MySQL by calling the stored procedure spInformeRendimentos
' through Dapper. The connection is built from the MySqlBanco settings and kept in the shared
' [Shared].MySQL field, so it replaces whatever connection that field held before. The call
' returns True once the procedure has run and False on any exception. The connection is closed on
' both paths.
Imports Dapper
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Public Class ComprovanteRendimentoBusiness

    Public Function SobeDados(comprovanteRendimento As ComprovanteRendimento, conexao As MySqlBanco) As Boolean
        Try

            ' IP, Banco, UserID, Senha and Porta are inserted into the connection string exactly
            ' as given, with nothing escaped or checked.
            Dim strConnection As String = "Server=" & conexao.IP & ";Database=" & conexao.Banco & ";uid=" & conexao.UserID & ";Pwd=" & conexao.Senha & ";Port=" & conexao.Porta & ""
            ' Overwrites the shared field, so any other code that reads [Shared].MySQL after this
            ' call sees this connection, not the earlier one.
            [Shared].MySQL = New MySqlConnection(strConnection)
            [Shared].MySQL.Open()
            Dim x As Integer
            ' Any source field that is Nothing becomes 0, and INF becomes an empty string. Several
            ' parameters are always zero, such as p0303, p0404, p0405, p0503 and p0601 to p0606.
            ' p0407 adds two fields: RIAPMeses 100 and RIOValor 50 send 150. The company comes
            ' from [Shared].Empresa, not from the record.
            x = [Shared].MySQL.Execute("spInformeRendimentos", New With {.pIdEmpresa = [Shared].Empresa, .pAnoCalendario = comprovanteRendimento.AnoCalendario, .p0101 = Convert.ToString(comprovanteRendimento.DeclaranteCNPJ), .p0102 = Convert.ToString(comprovanteRendimento.DeclaranteRazaoSocial), .p0201 = Convert.ToString(comprovanteRendimento.BeneficiarioCPF), .p0202 = Convert.ToString(comprovanteRendimento.BeneficiarioNome), .p0301 = IIf(IsNothing(comprovanteRendimento.RTRTMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RTRTMeses)), .p0302 = IIf(IsNothing(comprovanteRendimento.RTPOMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RTPOMeses)), .p0303 = 0R, .p0304 = IIf(IsNothing(comprovanteRendimento.RTPAMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RTPAMeses)), .p0305 = IIf(IsNothing(comprovanteRendimento.RTIRFMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RTIRFMeses)), .p0401 = IIf(IsNothing(comprovanteRendimento.RIP65Meses), 0R, Convert.ToDecimal(comprovanteRendimento.RIP65Meses)), .p0402 = IIf(IsNothing(comprovanteRendimento.RIDACMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RIDACMeses)), .p0403 = IIf(IsNothing(comprovanteRendimento.RIMOGMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RIMOGMeses)), .p0404 = 0R, .p0405 = 0R, .p0406 = IIf(IsNothing(comprovanteRendimento.RIIRPMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RIIRPMeses)), .p0407 = IIf(IsNothing(comprovanteRendimento.RIAPMeses), 0R, Convert.ToDecimal(comprovanteRendimento.RIAPMeses)) + IIf(IsNothing(comprovanteRendimento.RIOValor), 0, Convert.ToDecimal(comprovanteRendimento.RIOValor)), .p0501 = IIf(IsNothing(comprovanteRendimento.RSTE13), 0R, Convert.ToDecimal(comprovanteRendimento.RSTE13)), .p0502 = IIf(IsNothing(comprovanteRendimento.RTIRF13), 0R, Convert.ToDecimal(comprovanteRendimento.RTIRF13)), .p0503 = 0R, .p06a = 0, .p06b = 0, .p06c = "0", .p0601 = 0R, .p0602 = 0R, .p0603 = 0R, .p0604 = 0R, .p0605 = 0R, .p0606 = 0R, .p07 = IIf(IsNothing(comprovanteRendimento.INF), "", comprovanteRendimento.INF), .p08a = Convert.ToString(comprovanteRendimento.ResponsavelNome)}, commandType:=CommandType.StoredProcedure)

            [Shared].MySQL.Close()

            Return True
        Catch ex As Exception
            ' Connection and procedure errors alike reach the caller only as False. The exception
            ' is not rethrown.
            Return False
        Finally
            ' Runs after the earlier Close as well; closing a connection that is already closed
            ' does not raise an error.
            If [Shared].MySQL IsNot Nothing Then [Shared].MySQL.Close()
        End Try
    End Function

End Class

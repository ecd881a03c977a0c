' Stores and reads, through Dapper, RespPCMSO rows that link a professional from ProfissionalSaude
' to a start and end date. Each row is scoped by the Empresa and Firma values inherited from
' Connection. A caller can check for the table with VerificaTabelaRespPCMSO and create it with
' CreateTableRespPCMSO. No method removes rows: DeleteUpdate sets DELETADO, and List and
' VerificaID skip flagged rows. Failures are returned as False, Nothing, -1 or 1 rather than
' thrown.
Imports Dapper

Public Class RespPCMSOBusiness
    Inherits Connection


    Public Function VerificaTabelaRespPCMSO() As Boolean

        Try

            Dim sNF As Integer

            ' The count is converted to the Boolean result, so any matching row gives True. Zero
            ' rows for the company gives False, and so does a query that fails because the table
            ' does not exist.
            sNF = banco.Query(Of Integer)("SELECT COUNT(*) FROM RespPCMSO WHERE CODEMP = " & Empresa & "").FirstOrDefault
            Return sNF

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function CreateTableRespPCMSO() As Boolean

        Try
            ' DELETADO has no default, so inserted rows start as NULL, which is the state List and
            ' VerificaID treat as active.
            banco.Execute("CREATE TABLE RespPCMSO ( ID INT NOT NULL IDENTITY (1, 1), CODEMP INT NOT NULL, CODFIRMA INT NOT NULL, " &
                          "IDProfissionalSaude INT, DataInicio datetime, DataTermino datetime, " &
                          "DELETADO BIT, MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (ID))")
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function List() As List(Of RespPCMSO)

        Try

            Dim comando As String

            ' The inner join drops any entry whose professional is missing. The label joins ID and
            ' name, so professional 7 shows as "7 - NOME".
            comando = "SELECT R.ID, R.IDProfissionalSaude, R.DataInicio, R.DataTermino, CONVERT ( VARCHAR (10), R.IDProfissionalSaude ) + ' - ' + P.NOME AS NomeProfissionalSaude " &
                        "FROM RespPCMSO R " &
                        "INNER JOIN ProfissionalSaude P ON P.ID = R.IDProfissionalSaude " &
                        "WHERE R.CODEMP = @Empresa AND R.CODFIRMA = @Firma AND R.DELETADO IS NULL"

            Return banco.Query(Of RespPCMSO)(comando, New With {Empresa, Firma}).ToList

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function Insert(responsavel As RespPCMSO) As Boolean

        Try

            Dim sData As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Dapper fills IDProfissionalSaude, DataInicio and DataTermino from the object's
            ' properties. Company, firm, machine name and time go straight into the SQL text.
            Dim parametros As New DynamicParameters(responsavel)
            parametros.Add("Usuario", Usuario)

            banco.Execute("INSERT INTO RespPCMSO ( CODEMP, CODFIRMA, IDProfissionalSaude, DataInicio, DataTermino, USUARIO, MAQUINA, DATAHORA ) VALUES ( " & Empresa & ", " & Firma & ", @IDProfissionalSaude, @DataInicio, @DataTermino, @Usuario, '" & Environment.MachineName & "', '" & sData & "' )", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(responsavel As RespPCMSO) As Boolean

        Try

            Dim sData As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(responsavel)
            parametros.Add("Usuario", Usuario)

            ' True means the statement ran, even when no row with this ID exists in the current
            ' company and firm.
            banco.Execute("UPDATE RespPCMSO SET IDProfissionalSaude = @IDProfissionalSaude, DataInicio = @DataInicio, DataTermino = @DataTermino, USUARIO = @Usuario, MAQUINA = '" & Environment.MachineName & "', DATAHORA = '" & sData & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ID = @ID", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function DeleteUpdate(responsavel As RespPCMSO) As Boolean

        Try
            ' Matching on ID alone is enough because the primary key keeps it unique.
            banco.Execute("UPDATE RespPCMSO SET DELETADO = 1 WHERE ID = @ID", responsavel)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function GeraCodigo() As Integer?

        Try
            Dim sCodigo As Integer?
            ' MAX over no rows yields NULL, so a company and firm without entries get Nothing. -1
            ' follows an error message.
            sCodigo = banco.Query(Of Integer?)("SELECT MAX(ID) FROM RespPCMSO WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & "").SingleOrDefault
            Return sCodigo
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try

    End Function

    Public Function VerificaID(ID As Integer) As Integer

        Try
            ' An error returns 1, so a caller testing for zero treats the ID as taken.
            Dim sCodigo As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM RespPCMSO WHERE DELETADO IS NULL AND ID = @ID", New With {ID}).SingleOrDefault
            Return sCodigo
        Catch ex As Exception
            MsgBox("Erro ao verificar!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function

End Class

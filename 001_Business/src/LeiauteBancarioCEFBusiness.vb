' Keeps one CEF bank-layout record per company in the LeiauteCEF table, keyed by CODEMP =
' [Shared].Empresa. It offers a readability check, a table creation step and a row count. Insert,
' Update and GetLast build their parameters from the layout object plus company, user, machine and
' timestamp values. VerificaCodigoCEF returns 0 or 1 because CODEMP is the key, showing whether
' Insert or Update applies. Exceptions are caught and turned into False, Nothing or 1, with a
' message box on the count and read paths.
Imports Dapper

Public Class LeiauteBancarioCEFBusiness
    Inherits Connection

#Region "Boolean"
    ''' <summary>
    ''' True only means the count query ran without error, whatever the count, so it shows that the
    ''' table can be read.
    ''' </summary>
    Public Function VerificaLeiauteCEF() As Boolean

        Try

            Dim Codigo = banco.Query(Of Integer)("SELECT COUNT(*) FROM LeiauteCEF where codemp = @Empresa", New With {.Empresa = [Shared].Empresa}).FirstOrDefault()

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function VerificaCodigoCEF() As Int32

        Try

            Dim Codigo = banco.Query(Of Integer)("SELECT COUNT(*) FROM LeiauteCEF where  CODEMP = @Empresa", New With {.Empresa = [Shared].Empresa}).FirstOrDefault

            Return Codigo

        Catch ex As Exception
            ' The 1 returned after the message equals the count for an existing row.
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function
    Public Function CreateTableLeiauteCEF() As Boolean

        Try

            ' The CODEMP primary key limits the table to one row per company. Running this when
            ' the table already exists fails and gives False.
            banco.Execute("CREATE TABLE LeiauteCEF ( CODEMP INT, Leiaute NVARCHAR (2), TipoCompromisso NVARCHAR (2), CodigoCompromisso NVARCHAR (4), MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (CODEMP))")
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "LeiauteBancarioCEF"
    Public Function Insert(leiauteBancario As LeiauteBancarioCEF) As Boolean

        Try

            ' Sent as ISO 8601 text, read the same under any date format.
            Dim data = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' The CEF object's properties provide @Leiaute, @TipoCompromisso, @CodigoCompromisso,
            ' @TipoRegistroCNAB and @TipoInscricao; the added values fill the key and audit
            ' columns.
            Dim parametros As New DynamicParameters(leiauteBancario)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", data)

            banco.Execute("INSERT INTO LeiauteCEF(CODEMP, Leiaute, TipoCompromisso, CodigoCompromisso, TipoRegistroCNAB, TipoInscricao, USUARIO, MAQUINA, DATAHORA) VALUES (@Empresa,@Leiaute, @TipoCompromisso, @CodigoCompromisso, @TipoRegistroCNAB, @TipoInscricao, @Usuario, @Maquina, @DataHora )", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function Update(leiauteBancario As LeiauteBancarioCEF) As Boolean

        Try
            Dim data = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(leiauteBancario)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", data)

            ' Rewrites every layout and audit column of the company's row. With no matching row
            ' nothing changes and True is still returned.
            banco.Execute("Update LeiauteCEF " & "SET Leiaute = @Leiaute, TipoCompromisso = @TipoCompromisso, CodigoCompromisso = @CodigoCompromisso, TipoRegistroCNAB = @TipoRegistroCNAB, TipoInscricao = @TipoInscricao, USUARIO = @Usuario, MAQUINA = @Maquina, DATAHORA = @DataHora WHERE  CODEMP = @Empresa", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function GetLast() As LeiauteBancarioCEF

        Try
            Dim registro = banco.Query(Of LeiauteBancarioCEF)("SELECT Leiaute, TipoCompromisso, CodigoCompromisso, TipoRegistroCNAB, TipoInscricao FROM LeiauteCEF where codemp = @Empresa", New With {.Empresa = [Shared].Empresa}).FirstOrDefault
            Return registro
        Catch ex As Exception
            ' Nothing is returned here, and also without any message when the company has no row.
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try

    End Function


#End Region

End Class

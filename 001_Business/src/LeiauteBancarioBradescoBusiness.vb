' Stores and reads one Bradesco bank-layout record per company in the LeiauteBradesco table, keyed
' by CODEMP = [Shared].Empresa. CreateTableLeiauteBradesco makes the base columns, and
' AlteraTableLeiauteBradesco adds Leiaute, RazaoEntidade and RazaoTrabalhador. Insert, Update and
' GetLast all use those added columns, so both table steps must have run first. VerificaCodigo
' returns the company's row count, 0 or 1 because CODEMP is the key, which shows whether Insert or
' Update fits. Every method catches errors and turns them into False, Nothing or 1.
Imports Dapper

Public Class LeiauteBancarioBradescoBusiness
    Inherits Connection

#Region "Boolean"

    ''' <summary>
    ''' Returns True whenever the count query runs without error, whatever the count. It therefore
    ''' reports whether the table can be read, not whether the company has a row.
    ''' </summary>
    Public Function VerificaLeiauteBradesco() As Boolean

        Try

            Dim Codigo = banco.Query(Of Integer)("SELECT COUNT(*) FROM LeiauteBradesco where codemp = @Empresa", New With {.Empresa = [Shared].Empresa}).FirstOrDefault()

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function CreateTableLeiauteBradesco() As Boolean

        Try

            ' CODEMP is the primary key, so the table holds at most one layout per company. If the
            ' table already exists the statement fails and False is returned.
            banco.Execute("CREATE TABLE LeiauteBradesco ( CODEMP INT, LayoutArquivo NVARCHAR (3), LayoutLote NVARCHAR (3), MAQUINA VARCHAR (50) NOT NULL, USUARIO VARCHAR (50) NOT NULL, DATAHORA datetime PRIMARY KEY (CODEMP))")
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function AlteraTableLeiauteBradesco() As Boolean

        Try
            ' Once the columns exist the statement fails and returns False, so a repeat call
            ' leaves the table unchanged.
            banco.Execute("ALTER TABLE LeiauteBradesco ADD Leiaute nvarchar (2), RazaoEntidade nvarchar(5), RazaoTrabalhador nvarchar(5)")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "LeiauteBancarioBradesco"
    Public Function GetSingle(campo As String, tabela As String) As LeiauteBancarioBradesco


        Try

            ' Reads help text (Caption, Ajuda) for one field of the layout form through
            ' bancoAuxiliar rather than banco. The argument names supply the @Campo and @Tabela
            ' parameters, and Nothing comes back when no row matches or the query fails.
            Dim registro = bancoAuxiliar.Query(Of LeiauteBancarioBradesco)("SELECT Caption, Ajuda FROM AjudaLeiauteBancarioForm WHERE Campo = @Campo AND Tabela = @Tabela", New With {campo, tabela}).FirstOrDefault

            Return registro

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    Public Function VerificaCodigo() As Int32

        Try

            Dim Codigo = banco.Query(Of Integer)("SELECT COUNT(*) FROM LeiauteBradesco where  CODEMP = @Empresa", New With {.Empresa = [Shared].Empresa}).FirstOrDefault

            Return Codigo

        Catch ex As Exception
            ' On failure the message is shown and 1 is returned, the same value as when a row
            ' exists.
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            Return 1
        End Try

    End Function
    Public Function Insert(leiauteBancario As LeiauteBancarioBradesco) As Boolean

        Try

            ' DATAHORA receives the value as ISO 8601 text, read the same under any date format.
            Dim data = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' The layout object's properties supply @LayoutArquivo, @LayoutLote, @Leiaute,
            ' @RazaoEntidade and @RazaoTrabalhador; the added entries fill the key and audit
            ' columns.
            Dim parametros As New DynamicParameters(leiauteBancario)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", data)

            ' A second Insert for the same company breaks the CODEMP key and returns False.
            banco.Execute("INSERT INTO LeiauteBradesco ( CODEMP, LayoutArquivo, LayoutLote, Leiaute, RazaoEntidade, RazaoTrabalhador, MAQUINA, USUARIO, DATAHORA ) VALUES ( @Empresa ,@LayoutArquivo ,@LayoutLote, @Leiaute, @RazaoEntidade, @RazaoTrabalhador, @Maquina, @Usuario, @DataHora )", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function Update(leiauteBancario As LeiauteBancarioBradesco) As Boolean

        Try
            Dim data = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            Dim parametros As New DynamicParameters(leiauteBancario)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Maquina", Environment.MachineName)
            parametros.Add("DataHora", data)

            ' Only the company's single row is changed. If the company has no row, nothing is
            ' updated and True is still returned.
            banco.Execute("Update LeiauteBradesco SET LayoutArquivo = @LayoutArquivo, LayoutLote = @LayoutLote, Leiaute = @Leiaute, RazaoEntidade = @RazaoEntidade, RazaoTrabalhador = @RazaoTrabalhador, USUARIO = @Usuario, MAQUINA = @Maquina, DATAHORA = @DataHora WHERE  CODEMP = @Empresa", parametros)
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function GetLast() As LeiauteBancarioBradesco

        Try
            ' Returns Nothing, with no message, both when the company has no row and when the
            ' query fails.
            Dim registro = banco.Query(Of LeiauteBancarioBradesco)("SELECT LayoutArquivo, LayoutLote, Leiaute, RazaoEntidade, RazaoTrabalhador FROM LeiauteBradesco where codemp = @Empresa", New With {.Empresa = [Shared].Empresa}).FirstOrDefault
            Return registro
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

#End Region

End Class

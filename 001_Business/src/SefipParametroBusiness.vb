' Reads and writes the sefip_param table, which this code handles as one row of adjustment
' settings. Get reads the first row and VerificaSefipParametros counts rows. Insert and Update
' write the reajuste, RPPS and FGTS values along with user, machine and timestamp audit columns.
' Unlike the Secretaria classes, nothing here filters by company or period.
Imports MySql.Data.MySqlClient
Imports Dapper
Public Class SefipParametroBusiness
    Inherits Connection

    ''' <summary>
    ''' The aliases map reajuste_fgts and reajuste_rpps onto ReajusteFGTS and ReajusteRPPS. An empty
    ''' table gives Nothing without a message, while an error shows one.
    ''' </summary>
    Public Function [Get]() As SefipParametros
        Try
            Dim sefip As SefipParametros = banco.Query(Of SefipParametros)("select reajuste, reajuste_fgts AS ReajusteFGTS, reajuste_rpps AS ReajusteRPPS from sefip_param").FirstOrDefault
            Return sefip
        Catch ex As Exception
            MsgBox("Erro ao carregar parametros SEFIP!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the row count, with -1 on error so that a failure is not mistaken for an empty
    ''' table's 0.
    ''' </summary>
    Public Function VerificaSefipParametros() As Integer
        Try
            Dim obj As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM sefip_param").SingleOrDefault
            Return obj
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The timestamp is formatted with the invariant culture in the yyyy-MM-dd'T'HH:mm:ss pattern,
    ''' so the text sent to datahora does not change with the machine's regional settings. reajuste,
    ''' ReajusteRPPS and ReajusteFGTS come from the SefipParametros properties.
    ''' </summary>
    Public Function Insert(ByVal sefip As SefipParametros) As Boolean
        Try
            Dim DataHoraAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(sefip)
            parametros.Add("usuarioatual", [Shared].Usuario)
            banco.Execute("INSERT INTO sefip_param ( reajuste, reajuste_rpps, reajuste_fgts, usuario, maquina, datahora ) VALUES ( @reajuste, @ReajusteRPPS, @ReajusteFGTS, @usuarioatual, '" & Environment.MachineName & "', '" & DataHoraAtual & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so it rewrites every row of sefip_param with the same values
    ''' and audit data.
    ''' </summary>
    Public Function Update(ByVal sefip As SefipParametros) As Boolean
        Try
            Dim DataHoraAtual As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(sefip)
            parametros.Add("usuarioatual", [Shared].Usuario)
            banco.Execute("UPDATE sefip_param SET reajuste = @reajuste, reajuste_rpps = @ReajusteRPPS, reajuste_fgts = @ReajusteFGTS, usuario = @usuarioatual , maquina = '" & Environment.MachineName & "', datahora = '" & DataHoraAtual & "'", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

' Manages the links between an item and legal processes in table ItemProcesso for the company and
' branch in [Shared]. GetItem lists an item's live links with readable labels. Insert adds a link
' stamped with user, machine and time. DeleteUpdate hides a link by flagging it deleted instead of
' removing the row.
Imports System.Data.SqlClient
Imports Dapper
Public Class ItemProcessoBusiness : Inherits Connection

    ''' <summary>
    ''' The inner join drops links whose process is missing from Processo. Incidence codes outside 1
    ''' to 4 give a null label, while extension codes other than 1 and 2 give an empty string.
    ''' Returns an empty list when the item has no links, and Nothing after a message on error.
    ''' </summary>
    Public Function [GetItem](item As String) As List(Of ItemProcesso)
        Try

            Return banco.Query(Of ItemProcesso)("SELECT I.IDAFPAI03, I.ID, I.IDPROCESSO, CONVERT (VARCHAR(10), I.IDPROCESSO) + ' - ' + P.NumeroProcesso AS DescricaoProcesso, I.INCIDENCIA, CASE I.INCIDENCIA WHEN 1 THEN '1 - IRRF' WHEN 2 THEN '2 - Contribuição Previdênciária' WHEN 3 THEN '3 - FGTS' WHEN 4 THEN '4 - Contribuição Sindical' END AS DescricaoIncidencia, I.EXTDECISAO, CASE I.EXTDECISAO WHEN 1 THEN '1 - Contribuição Previdenciária Patronal' WHEN 2 THEN '2 - Contribuição Previdenciária Patronal + Descontada dos Segurados' ELSE '' END AS Extensao, I.DELETADO FROM ItemProcesso I INNER JOIN Processo P ON P.CodEmp = I.CODEMP AND P.CODFIRMA = I.CODFIRMA AND P.ID = IDPROCESSO WHERE I.CODEMP = @Empresa AND I.CODFIRMA = @Firma AND I.IDAFPAI03 = @Item AND I.DELETADO IS NULL", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Item = item}).ToList()
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function Insert(item As ItemProcesso) As Boolean
        Try
            Dim Hora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' The item's own properties supply @IDAFPAI03, @INCIDENCIA, @IDPROCESSO and
            ' @EXTDECISAO, and the audit values are added alongside them.
            Dim parametros As New DynamicParameters(item)
            parametros.Add("Usuario", [Shared].Usuario)
            parametros.Add("Maquina", Environment.MachineName)
            ' The time is sent as ISO 8601 text from the local clock, read the same under any
            ' date format.
            parametros.Add("DataHora", Hora)
            banco.Execute("INSERT INTO ItemProcesso ( CODEMP, CODFIRMA, IDAFPAI03, INCIDENCIA, IDPROCESSO, EXTDECISAO, " _
                          & "USUARIO, MAQUINA, DATAHORA ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", @IDAFPAI03, @INCIDENCIA, @IDPROCESSO, @EXTDECISAO, " _
                          & "@Usuario, @Maquina, @DataHora )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Soft delete: setting Deletado to 1 is enough for GetItem, which keeps only rows where
    ''' DELETADO is null. An unknown Id changes nothing and still returns True.
    ''' </summary>
    Public Function DeleteUpdate(Id As Integer) As Boolean
        Try
            Dim Hora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            banco.Execute("UPDATE ItemProcesso SET Deletado = 1, Usuario = @Usuario, Maquina = @Maquina, " _
                          & "Datahora = @DataHora WHERE ID = " & Id & "", New With {.Usuario = [Shared].Usuario, .Maquina = Environment.MachineName, .DataHora = Hora})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

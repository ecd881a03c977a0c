' Manages a worker's union memberships in TrabalhadorSindicato. One worker can hold several
' memberships, told apart by union code and membership date. List returns the active ones with the
' union's name and CNPJ, VerificaTrabalhador checks whether a membership exists, and Insert,
' Update and Delete write it. Delete only marks the row and Update clears that mark again, so no
' method here physically removes a membership. Company and branch come from the inherited Empresa
' and Firma values.
Imports Dapper
Public Class TrabalhadorSindicatoBusiness
    Inherits Connection

    Public Function List(ByVal codigo As String) As List(Of TrabalhadorSindicato)
        Try
            ' The inner join drops memberships whose union has no CadSindicato row for the same
            ' company, and soft-deleted rows are filtered out. No rows give an empty list, and an
            ' error gives Nothing.
            Dim resultado = banco.Query(Of TrabalhadorSindicato)("SELECT TS.CHAPA AS Codigo, TS.IDCadsindicato, CS.Nome, CS.CNPJ, " & _
                                                                 "TS.DataFiliacao, TS.DataDesfiliacao " & _
                                                                 "FROM TrabalhadorSindicato TS " & _
                                                                 "INNER JOIN CadSindicato CS ON CS.CODEMP = TS.CODEMP AND CS.Codigo = TS.IDCadSindicato " & _
                                                                 "WHERE TS.CODEMP = " & Empresa & " AND TS.CODFIRMA = " & Firma & " AND TS.CHAPA = @Codigo AND TS.DELETADO IS NULL", _
                                                                 New With {.Codigo = codigo}).ToList
            Return resultado
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Soft-deleted rows count, and the date is compared without its time part. On
    ''' failure it returns 0, so the membership reads as absent.
    ''' </summary>
    Function VerificaTrabalhador(codigo As Integer, sindicato As Integer, dataFiliacao As DateTime) As Integer
        Try
            ' The time is replaced with midnight, so a value at 14:30 becomes the same day at
            ' T00:00:00. Rows stored with a nonzero time never match.
            Dim filiacao = dataFiliacao.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)
            Return banco.Query(Of Integer)("Select count(*) from TrabalhadorSindicato " & _
                                           "where codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = " & codigo & " and idcadsindicato = " & sindicato & " and DataFiliacao = '" & filiacao & "'").SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar Trabalhador!", vbCritical)
            Return 0
        End Try
    End Function
    Public Function Insert(ByVal trabalhador As TrabalhadorSindicato) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("Usuario", Usuario)
            ' DELETADO is written as Null so the new row shows up in List.
            banco.Execute("INSERT INTO TrabalhadorSindicato ( CODEMP, CODFIRMA, CHAPA, IDCADSINDICATO, DATAFILIACAO, DATADESFILIACAO, DELETADO, MAQUINA, USUARIO, DATAHORA ) " & _
                          "VALUES ( " & Empresa & ", " & Firma & ", @Codigo, @IDCADSINDICATO, @DATAFILIACAO, @DATADESFILIACAO, Null, '" & Environment.MachineName & "', @Usuario, '" & dataHora & "' )", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Update(ByVal trabalhador As TrabalhadorSindicato) As Boolean
        Try
            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim parametros As New DynamicParameters(trabalhador)
            parametros.Add("Usuario", Usuario)
            ' The WHERE matches on the same @IDCADSINDICATO and @DATAFILIACAO values that SET
            ' assigns, so the union and membership date cannot change here; only the leaving date
            ' and the audit columns do. Setting DELETADO to NULL also brings back a row that
            ' Delete marked. @DATAFILIACAO keeps its time part, unlike the date matching in
            ' VerificaTrabalhador and Delete.
            banco.Execute("UPDATE TrabalhadorSindicato " & _
                          "SET IDCADSINDICATO = @IDCADSINDICATO, DATAFILIACAO = @DATAFILIACAO, DATADESFILIACAO = @DATADESFILIACAO, " & _
                          "DELETADO = NULL, " & _
                          "MAQUINA = '" & Environment.MachineName & "', " & _
                          "USUARIO = @Usuario, " & _
                          "DATAHORA = '" & dataHora & "' " & _
                          "WHERE CODEMP = " & Empresa & " " & _
                          "AND CODFIRMA = " & Firma & " " & _
                          "AND CHAPA = @Codigo" & _
                          " AND IDCADSINDICATO = @IDCADSINDICATO" & _
                          " AND DATAFILIACAO = @DATAFILIACAO", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function Delete(ByVal Codigo As Integer, ByVal Sindicato As Integer, ByVal dataFiliacao As DateTime) As Boolean
        Try
            Dim filiacao = dataFiliacao.ToString("yyyy-MM-dd'T'00:00:00", System.Globalization.CultureInfo.InvariantCulture)
            ' Marks the row instead of removing it, so List hides it while VerificaTrabalhador
            ' still counts it. True comes back even if no row matched.
            banco.Execute("UPDATE TrabalhadorSindicato SET DELETADO = -1 where codemp = " & Empresa & " and codfirma = " & Firma & " and chapa = " & Codigo & " and idcadsindicato = " & Sindicato & " and DataFiliacao = '" & filiacao & "'")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

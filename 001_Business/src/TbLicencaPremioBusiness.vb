''' <summary>
''' Reads and writes TbLicencaPremio rows for an employee chapa, scoped by the session company and
''' firm in [Shared], and for the count also by its year and month. Insert, Update, Delete,
''' VerificaLicencaPremio and ContarLicencaPremio run caller-built SQL text as given, so the columns
''' and filters are the caller's. Failure values differ between methods: VerificaTbLicencaPremio
''' returns 1, the same as one existing row, while ContarLicencaPremio and
''' VerificaSaldoLicencaPremio return 0, ListPeriodoAquisitivo returns Nothing and the write methods
''' return False. The saldo sum covers only periods whose AquisitivoFinal falls on or before the
''' dismissal date, which goes into the SQL as its string form.
''' </summary>
Public Class TbLicencaPremioBusiness
    Inherits Connection

    Public Function VerificaTbLicencaPremio(codigo As Integer) As Integer
        Try
            Dim l = banco.Query(Of Integer)("Select count(*) from TbLicencaPremio where Codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and chapa = " & codigo & "").SingleOrDefault
            Return l
        Catch ex As Exception
            MsgBox("Erro ao verificar Licenca Premio!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    Public Function Insert(sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch x As Exception
            Return False
        End Try
    End Function
    Public Function Update(sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch x As Exception
            Return False
        End Try
    End Function
    Public Function Delete(sql As String) As Boolean
        Try
            banco.Execute(sql)
            Return True
        Catch x As Exception
            Return False
        End Try
    End Function
    Public Function VerificaLicencaPremio(sql As String) As TbLicencaPremio
        Try
            Dim l = banco.Query(Of TbLicencaPremio)(sql).FirstOrDefault
            Return l
        Catch ex As Exception
            MsgBox("Erro ao carregar Controle de Férias!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function ContarLicencaPremio(sql As String) As Integer
        Try
            Dim l = banco.Query(Of Integer)(sql).SingleOrDefault
            Return l
        Catch ex As Exception
            MsgBox("Erro ao contar Controle de Férias!", MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function
    Public Function ListPeriodoAquisitivo(codigo As Integer) As List(Of TbLicencaPremio)
        Try
            Dim l = banco.Query(Of TbLicencaPremio)("SELECT AquisitivoInicial, AquisitivoFinal FROM TbLicencaPremio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & "").ToList
            Return l
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function VerificaSaldoLicencaPremio(codigo As Integer, dataDemissao As Date) As Integer
        Try
            Dim l = banco.Query(Of Integer)("SELECT SUM (Saldo) AS Saldo FROM TbLicencaPremio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND CHAPA = " & codigo & " AND AquisitivoFinal <= '" & dataDemissao & "'").SingleOrDefault
            Return l
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Class

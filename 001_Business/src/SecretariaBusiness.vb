' Reads and writes rows of the SECRETARIA table through the inherited banco connection with
' Dapper. Every query is scoped to the company, firm, year and month held in [Shared] (Empresa,
' Firma, Ano, Mes). Lookup, list and first/previous/next/last methods return Secretaria objects
' whose Codigo and Descricao are filled by column aliases, while Insert, Update and Delete report
' success as a Boolean. GeraCodigo and VerificaCodigo report the highest code in use and whether a
' given code exists. Every method catches its own exceptions and returns a fallback value, some
' also showing a message box, so callers must test for Nothing, False or the fallback numbers.
Imports System.Collections.Generic
Imports MySql.Data.MySqlClient
Imports Dapper

Public Class SecretariaBusiness
    Inherits Connection
    ''' <summary>
    ''' Returns the row whose code matches codigo in the current period, or Nothing when none
    ''' matches. A query error shows a critical message and also yields Nothing, so the caller sees
    ''' both cases the same way.
    ''' </summary>
    Public Function GetSecretaria(ByVal codigo As Integer) As Secretaria
        Try
            Dim obj As Secretaria = banco.Query(Of Secretaria)("SELECT  Secretaria AS Codigo ,Descricao FROM Secretaria  WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND SECRETARIA = @CODIGO", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes, Key .CODIGO = codigo}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' With no declared return type this returns Object: the description String, or Nothing when no
    ''' row matches. SingleOrDefault throws if the filter matches more than one row, and that error
    ''' is caught silently and also gives Nothing.
    ''' </summary>
    Public Function GetDescricao(ByVal codigo As String)
        Try
            Dim obj = banco.Query(Of String)("SELECT Descricao FROM Secretaria WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND SECRETARIA = @CODIGO", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes, Key .CODIGO = codigo}).SingleOrDefault
            Return obj
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' ORDER BY SECRETARIA DESC with FirstOrDefault picks the highest code, so codes 3, 5 and 8
    ''' give 8. An empty period gives Nothing.
    ''' </summary>
    Public Function GetLast() As Secretaria
        Try
            Dim obj As Secretaria = banco.Query(Of Secretaria)("SELECT Secretaria AS Codigo ,Descricao FROM Secretaria  WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " ORDER BY SECRETARIA DESC").FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns one item per secretaria-section link, not per secretaria. The INNER JOIN from
    ''' SECRETARIA_SECAO leaves out secretarias with no sections, and one with two sections appears
    ''' twice. The LEFT JOIN to AFPAI35 keeps links whose section has no row there, with
    ''' DescricaoSesao left null. An error returns Nothing rather than an empty list.
    ''' </summary>
    Public Function List() As List(Of Secretaria)
        Try
            Dim lista As List(Of Secretaria) = banco.Query(Of Secretaria)("SELECT S.SECRETARIA AS CODIGO, S.DESCRICAO, SS.SECAO, A35.DESCRICAO AS DescricaoSesao FROM SECRETARIA_SECAO SS LEFT JOIN AFPAI35 A35 ON SS.CODEMP = A35.CODEMP AND SS.CODFIRMA = A35.CODFIRMA AND SS.ANO = A35.ANO AND SS.MES = A35.MES AND SS.SECAO = A35.SECAO INNER JOIN Secretaria S ON S.CodEmp = SS.CODEMP AND S.CodFirma = SS.CODFIRMA AND S.Ano = SS.ANO AND S.Mes = SS.MES AND S.Secretaria = SS.SECRETARIA WHERE SS.CODEMP = @EMPRESA AND SS.CODFIRMA = @FIRMA AND SS.ANO = @ANO AND SS.MES = @MES", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes}).ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Unlike List, this returns each secretaria of the period once, with only Codigo and
    ''' Descricao, including those with no sections.
    ''' </summary>
    Public Function ListSecretaria() As List(Of Secretaria)
        Try
            Dim lista As List(Of Secretaria) = banco.Query(Of Secretaria)("SELECT SECRETARIA AS CODIGO,DESCRICAO FROM SECRETARIA WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES ", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes}).ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' CODIGO and DESCRICAO are taken from the Secretaria's properties through DynamicParameters.
    ''' The audit columns get the current user, this machine's name and the local time. Any failure
    ''' returns False with no message, leaving the caller to report it.
    ''' </summary>
    Public Function Insert(secretaria As Secretaria) As Boolean
        Try
            Dim parametros As New DynamicParameters(secretaria)
            parametros.Add("USUARIOATUAL", [Shared].Usuario)
            parametros.Add("DATAHORAATUAL", Now)
            banco.Execute("INSERT INTO SECRETARIA(CODEMP,CODFIRMA,ANO,MES,SECRETARIA,DESCRICAO,USUARIO,MAQUINA,DATAHORA)VALUES(" & [Shared].Empresa & "," & [Shared].Firma & "," & [Shared].Ano & "," & [Shared].Mes & ",@CODIGO,@DESCRICAO,@USUARIOATUAL,'" & Environment.MachineName & "',@DATAHORAATUAL)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only DESCRICAO and the audit columns change, and the row is found by the object's Codigo
    ''' within the current period. A Codigo that matches no row still returns True, because the
    ''' affected-row count is not checked.
    ''' </summary>
    Public Function Update(secretaria As Secretaria) As Boolean
        Try
            Dim parametros As New DynamicParameters(secretaria)
            parametros.Add("USUARIOATUAL", [Shared].Usuario)
            parametros.Add("DATAHORAATUAL", Now)
            banco.Execute("UPDATE SECRETARIA SET DESCRICAO = @DESCRICAO, USUARIO = @USUARIOATUAL, MAQUINA = '" & Environment.MachineName & "', DATAHORA = @DATAHORAATUAL WHERE codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & [Shared].Ano & " and mes = " & [Shared].Mes & " and Secretaria = @Codigo", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes only the SECRETARIA row, and SecretariaSecaoBusiness.Delete removes the links in
    ''' SECRETARIA_SECAO. Returns True even when no row matched.
    ''' </summary>
    Public Function Delete(secretaria As Secretaria) As Boolean
        Try
            banco.Execute("DELETE FROM SECRETARIA WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND  SECRETARIA = @CODIGO", secretaria)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest code in the period, not a new one. MAX over no rows is NULL, so an empty
    ''' period gives Nothing, while a query error gives -1 after a message box.
    ''' </summary>
    Public Function GeraCodigo() As Integer?
        Try
            Dim obj As Integer? = banco.Query(Of Integer?)("SELECT MAX(SECRETARIA) FROM SECRETARIA WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " ").SingleOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns how many rows use codigo in the period, with 0 meaning the code is free. On error it
    ''' returns 1, so a failed check reads as the code being taken.
    ''' </summary>
    Public Function VerificaCodigo(ByVal codigo As Integer) As Integer
        Try
            Dim obj As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM SECRETARIA WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES AND SECRETARIA = @CODIGO", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes, Key .CODIGO = codigo}).SingleOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao verificar código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Mirror of GetLast: ascending order makes FirstOrDefault pick the lowest code.
    ''' </summary>
    Public Function GetFirst() As Secretaria
        Try
            Dim obj As Secretaria = banco.Query(Of Secretaria)("SELECT Secretaria AS Codigo ,Descricao FROM Secretaria  WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " ORDER BY SECRETARIA ASC").FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the greatest code below the given one, so codes 3, 5 and 8 with secretaria = 5 give 3.
    ''' From the first record it returns Nothing.
    ''' </summary>
    Public Function GetPrevious(ByVal secretaria As String) As Secretaria
        Try
            Dim obj As Secretaria = banco.Query(Of Secretaria)("SELECT Secretaria AS Codigo ,Descricao FROM Secretaria  WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES  AND SECRETARIA < @SECRETARIA ORDER BY SECRETARIA DESC", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes, Key .SECRETARIA = secretaria}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the smallest code above the given one, so codes 3, 5 and 8 with secretaria = 5 give 8.
    ''' From the last record it returns Nothing.
    ''' </summary>
    Public Function GetNext(ByVal secretaria As String) As Secretaria
        Try
            Dim obj As Secretaria = banco.Query(Of Secretaria)("SELECT Secretaria AS Codigo ,Descricao FROM Secretaria  WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANO = @ANO AND MES = @MES  AND SECRETARIA > @SECRETARIA ORDER BY SECRETARIA ASC", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes, Key .SECRETARIA = secretaria}).FirstOrDefault
            Return obj
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
End Class

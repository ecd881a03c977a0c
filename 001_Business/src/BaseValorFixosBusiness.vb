' Reads and writes AFWAI08 rows keyed by CODEMP, CODFIRMA, ANO, MES and CODVENDES. The first four
' keys always come from [Shared].Empresa, Firma, Ano and Mes, so only CODVENDES varies per call.
' The lookup binds those context values as Dapper parameters, while the writes put them straight
' into the SQL text and bind the remaining columns from the object passed in. Each write returns
' True when its statement runs without an exception and False otherwise, with no message. The
' lookup shows a message box and returns Nothing on failure.
Imports System.Data.SqlClient
Imports Dapper

Public Class BaseValorFixosBusiness
    Inherits Connection
    ''' <summary>
    ''' Returns the single row for the given CODVENDES in the current period, or Nothing when none
    ''' exists. SingleOrDefault throws if two rows match, so duplicates also reach the Catch and
    ''' yield Nothing after the error message.
    ''' </summary>
    Public Function VerificaBaseValorFixos(item As Integer) As BaseValorFixos
        Try
            Dim base As BaseValorFixos = banco.Query(Of BaseValorFixos)("SELECT VALOR, SalMin, ReferenciaSal, FxSalRef FROM AFWAI08 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @Item", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, item}, transaction:=Nothing, buffered:=True).SingleOrDefault
            Return base
        Catch ex As Exception
            MsgBox("Erro ao verificar Base/ValorFixos!", 16)
            Return Nothing
        End Try
    End Function

    Public Function Insert(base As BaseValorFixos) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("INSERT INTO AFWAI08 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, Valor, SALMIN, ReferenciaSal, FxSalRef ) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @CODVENDES, @Valor, @SALMIN, @ReferenciaSal, @FxSalRef)", base)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Function Update(base As BaseValorFixos) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' The affected-row count from Execute is discarded, so an update that matches no row
            ' for base.CODVENDES still returns True.
            banco.Execute("UPDATE AFWAI08 SET Valor = @Valor, SALMIN = @SALMIN, ReferenciaSal = @ReferenciaSal, FxSalRef = @FxSalRef WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CODVENDES = @CODVENDES", base)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function UpdateBaseValor(valor As Decimal, item As Integer) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("UPDATE AFWAI08 SET Valor = @Valor WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CODVENDES = @item ", New With {valor, item})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ClonarAFWAI08(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Copies the current period's row for item into firm firma under code codigo, keeping
            ' CODEMP, ANO, MES and the values. For example, ClonarAFWAI08(2, 50, 10) reads
            ' CODVENDES 10 and inserts it under CODFIRMA 2 as CODVENDES 50.
            banco.Execute("INSERT INTO AFWAI08 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, VALOR, SalMin, ReferenciaSal, FxSalRef )
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & codigo & " AS CODVENDES, VALOR, SalMin, ReferenciaSal, FxSalRef
                           FROM
                           	AFWAI08
                           WHERE
                           	CODEMP = " & [Shared].Empresa & "
                           AND CODFIRMA = " & [Shared].Firma & "
                           AND ANO = " & [Shared].Ano & "
                           AND MES = " & [Shared].Mes & "
                           AND CODVENDES = " & item & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ClonarAFWAI08Manutencao(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Performs the same copy with the codes swapped: the source row has CODVENDES = codigo
            ' and the new row gets CODVENDES = item, so (2, 50, 10) copies item 50 to firm 2 as
            ' item 10. When no source row exists, nothing is inserted, yet True is still returned.
            banco.Execute("INSERT INTO AFWAI08 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, VALOR, SalMin, ReferenciaSal, FxSalRef )
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & item & " AS CODVENDES, VALOR, SalMin, ReferenciaSal, FxSalRef
                           FROM
                           	AFWAI08
                           WHERE
                           	CODEMP = " & [Shared].Empresa & "
                           AND CODFIRMA = " & [Shared].Firma & "
                           AND ANO = " & [Shared].Ano & "
                           AND MES = " & [Shared].Mes & "
                           AND CODVENDES = " & codigo & "")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

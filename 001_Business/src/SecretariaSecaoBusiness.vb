' Maintains the SECRETARIA_SECAO links between a secretaria code and section codes for the period
' in [Shared] (Empresa, Firma, Ano, Mes), using the inherited banco connection with Dapper. List
' reads one secretaria's sections with their AFPAI35 descriptions. InsertSecao and DeleteSecao add
' or remove a single link, and Delete clears all links of a secretaria. Each method catches its
' own errors and returns Nothing or False without showing a message.
Imports System.Collections.Generic
Imports MySql.Data.MySqlClient
Imports Dapper

Public Class SecretariaSecaoBusiness
    Inherits Connection

    ''' <summary>
    ''' The LEFT JOIN keeps sections that have no AFPAI35 row and returns them with a null
    ''' Descricao. A secretaria with no links gives an empty list, while a query error gives
    ''' Nothing.
    ''' </summary>
    Public Function List(ByVal codigoSecretaria As Integer) As List(Of SecretariaSecao)
        Try
            Dim lista As List(Of SecretariaSecao) = banco.Query(Of SecretariaSecao)("SELECT SS.SECAO AS CODIGO, A35.DESCRICAO FROM SECRETARIA_SECAO SS LEFT JOIN AFPAI35 A35 ON SS.CODEMP = A35.CODEMP AND SS.CODFIRMA = A35.CODFIRMA AND SS.ANO = A35.ANO AND SS.MES = A35.MES AND SS.SECAO = A35.SECAO WHERE SS.CODEMP = @EMPRESA AND SS.CODFIRMA = @FIRMA AND SS.ANO = @ANO AND SS.MES = @MES AND SS.SECRETARIA = @SECRETARIA", New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano, Key .MES = [Shared].Mes, Key .SECRETARIA = codigoSecretaria}).ToList
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Nothing here stops the same pair from being added twice. Whether a repeat is rejected
    ''' depends on the table's own keys, and any failure returns False.
    ''' </summary>
    Public Function InsertSecao(ByVal secretaria As Integer, ByVal secao As Integer) As Boolean
        Try
            banco.Execute("INSERT INTO SECRETARIA_SECAO (CODEMP,CODFIRMA,ANO,MES,SECRETARIA,SECAO) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ",@secretaria,@secao)", New With {Key .secretaria = secretaria, Key .secao = secao})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes only the row matching both codes, and returns True even when no such link existed.
    ''' </summary>
    Public Function DeleteSecao(ByVal secretaria As Integer, ByVal secao As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM SECRETARIA_SECAO WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO =  " & [Shared].Ano & " AND MES =  " & [Shared].Mes & " AND SECRETARIA = @SECRETARIA AND SECAO = @SECAO", New With {Key .secretaria = secretaria, Key .secao = secao})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes every section link of the given secretaria in the current period, leaving the
    ''' SECRETARIA row itself in place.
    ''' </summary>
    Public Function Delete(secretaria As Integer) As Boolean
        Try
            banco.Execute("DELETE FROM SECRETARIA_SECAO WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO =  " & [Shared].Ano & " AND MES =  " & [Shared].Mes & " AND SECRETARIA = @SECRETARIA", New With {Key .secretaria = secretaria})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

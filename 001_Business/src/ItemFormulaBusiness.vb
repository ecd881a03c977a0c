' Reads and writes the formula rows of table AFWAI09, each keyed by company, branch, year and
' month from [Shared] plus the item code in CODVENDES. Get and VerificaFormula load one item's
' formula for the current period. Insert and Update save an ItemFormula under that same period.
' The two Clonar methods copy an item's rows to another code and branch with one INSERT ...
' SELECT. Read failures show a message box and return Nothing, while write failures return False
' with no message.
Imports System.Data.SqlClient
Imports Dapper
Public Class ItemFormulaBusiness : Inherits Connection

    ''' <summary>
    ''' Returns the first matching row, or Nothing when the item has no formula in the period. The
    ''' columns are aliased to ItemFormula property names so Dapper can map them. On error a message
    ''' naming the item code is shown.
    ''' </summary>
    Public Function [Get](codigoItem As Integer) As ItemFormula
        Try
            Return banco.Query(Of ItemFormula)("select codvendes as item, operador, qtd as quantidade, variavel, porc as porcentagem from afwai09 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes and codvendes = @Item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .item = codigoItem}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar Formula do item: " & codigoItem, MsgBoxStyle.Critical, "Get")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' SingleOrDefault throws when two rows match, which lands in the Catch and returns Nothing
    ''' after the message. Item is not selected, so the returned object keeps its default Item
    ''' value.
    ''' </summary>
    Public Function VerificaFormula(item As Integer) As ItemFormula
        Try
            Return banco.Query(Of ItemFormula)("SELECT VARIAVEL, PORC AS Porcentagem, QTD AS Quantidade, OPERADOR FROM AFWAI09 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @item", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .item = item}).SingleOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The period key comes from [Shared], and Item, Variavel, Porcentagem, Quantidade and Operador
    ''' are bound from the object's properties.
    ''' </summary>
    Public Function Insert(item As ItemFormula) As Boolean
        Try
            banco.Execute("INSERT INTO AFWAI09 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, VARIAVEL, PORC, QTD, OPERADOR ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Item, @Variavel, @Porcentagem, @Quantidade, @Operador )", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True even when no row matched, since the affected-row count from Execute is not
    ''' checked.
    ''' </summary>
    Public Function Update(item As ItemFormula) As Boolean
        Try
            banco.Execute("UPDATE AFWAI09 SET VARIAVEL = @Variavel, PORC = @Porcentagem, QTD = @Quantidade, OPERADOR = @Operador WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CODVENDES = @Item", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies every row of item in the current branch and period, writing firma as the branch and
    ''' codigo as the item. For firma 2, codigo 5 and item 7, the rows of item 7 become rows of item
    ''' 5 in branch 2. With no source rows nothing is inserted and True is still returned.
    ''' </summary>
    Public Function ClonarAFWAI09(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim Hora As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("INSERT INTO AFWAI09 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, OPERADOR, QTD, VARIAVEL, PORC )
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & codigo & " AS CODVENDES, OPERADOR, QTD, VARIAVEL, PORC
                           FROM
                           	AFWAI09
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

    ''' <summary>
    ''' Does the same copy with the codes swapped: codigo is the source and item the new code, so
    ''' firma 2, codigo 5 and item 7 copy item 5 into item 7 of branch 2.
    ''' </summary>
    Public Function ClonarAFWAI09Manutencao(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim Hora As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("INSERT INTO AFWAI09 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, OPERADOR, QTD, VARIAVEL, PORC )
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & item & " AS CODVENDES, OPERADOR, QTD, VARIAVEL, PORC
                           FROM
                           	AFWAI09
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

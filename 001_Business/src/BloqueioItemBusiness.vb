' Maintains AFWAI77 rows, each tying a CHAPA to one CODVENDES item with DIGITO, quantity and
' instalments, within the current [Shared] company, firm, year and month. GetFirst, Getlast,
' GetNext and GetPrevious step through the rows by CHAPA for record-by-record navigation.
' GetFuncionario and the list methods join AFPAI03 for item descriptions and AFPAI09 for names,
' and Insert, Update and Delete write single rows. Reads show a message box and return Nothing on
' failure, except the two report lists, which return Nothing silently; writes return False without
' a message.
Imports System.Data.SqlClient
Imports Dapper

Public Class BloqueioItemBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns a row with the highest CHAPA in the period, or Nothing when the period has no rows.
    ''' When that CHAPA has several items, the ORDER BY does not fix which of its rows comes back.
    ''' </summary>
    Public Function Getlast() As BloqueioItem
        Try
            Dim codigo As BloqueioItem = banco.Query(Of BloqueioItem)("SELECT CHAPA AS Codigo, DIGITO, CODVENDES AS Item, Quantidade, Parcelas AS Parcela FROM AFWAI77 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CHAPA DESC", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}, transaction:=Nothing, buffered:=True).FirstOrDefault
            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", 16)
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As BloqueioItem
        Try
            Dim codigo As BloqueioItem = banco.Query(Of BloqueioItem)("SELECT CHAPA AS Codigo, DIGITO, CODVENDES AS Item, Quantidade, Parcelas AS Parcela FROM AFWAI77 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes ORDER BY CHAPA ASC", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}, transaction:=Nothing, buffered:=True).FirstOrDefault
            Return codigo
        Catch ex As Exception
            MsgBox("Erro ao carregar primeiro registro!", 16)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As Integer) As BloqueioItem
        Try
            ' Navigation steps by CHAPA, not by row: with CHAPAs 5, 5 and 8, GetNext(5) returns a
            ' CHAPA 8 row and never the second CHAPA 5 row. Past the last CHAPA it returns
            ' Nothing, and GetPrevious mirrors this downward.
            Dim sql As BloqueioItem = banco.Query(Of BloqueioItem)("SELECT CHAPA AS Codigo, DIGITO, CODVENDES AS Item, Quantidade, Parcelas AS Parcela FROM AFWAI77 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA > @Codigo ORDER BY CHAPA ASC", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}, transaction:=Nothing, buffered:=True).FirstOrDefault
            Return sql
        Catch ex As Exception
            MsgBox("Erro ao carregar próximo registro!", 16)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As Integer) As BloqueioItem
        Try
            Dim sql As BloqueioItem = banco.Query(Of BloqueioItem)("SELECT CHAPA AS Codigo, DIGITO, CODVENDES AS Item, Quantidade, Parcelas AS Parcela FROM AFWAI77 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA < @Codigo ORDER BY CHAPA DESC", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}, transaction:=Nothing, buffered:=True).FirstOrDefault
            Return sql
        Catch ex As Exception
            MsgBox("Erro ao carregar registro anterior!", 16)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns an Object holding a List(Of BloqueioItem) with
    ''' every item of one CHAPA. DescricaoItem joins code and description, e.g. CODVENDES 10 with
    ''' DESDET Salario gives 10 - Salario. The inner join drops any AFWAI77 row whose item has no
    ''' AFPAI03 row in the same period.
    ''' </summary>
    Public Function GetFuncionario(codigo As Integer)
        Try
            Dim result = banco.Query(Of BloqueioItem)("SELECT A77.CHAPA AS Codigo, A77.DIGITO, A77.CODVENDES AS Item, CONVERT (VARCHAR(10), A77.CODVENDES) + ' - ' + A3.DESDET AS DescricaoItem, A77.Quantidade, A77.Parcelas AS Parcela FROM AFWAI77 A77 INNER JOIN AFPAI03 A3 ON A3.CODEMP = A77.CODEMP AND A3.CODFIRMA = A77.CODFIRMA AND A3.ANO = A77.ANO AND A3.MES = A77.MES AND A3.CODVENDES = A77.CODVENDES WHERE A77.CODEMP = @Empresa AND A77.CODFIRMA = @Firma AND A77.ANO = @Ano AND A77.MES = @Mes AND A77.CHAPA = @Codigo ORDER BY A77.CHAPA ASC", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo}, transaction:=Nothing, buffered:=True).ToList
            Return result
        Catch ex As Exception
            MsgBox("Erro ao Listar Item de Bloqueio!", 16)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns an Object: the matching Item with its description and INSS, IRRF and FGTS flags,
    ''' Nothing when the code is absent, or a String after an error. Callers must cope with all
    ''' three.
    ''' </summary>
    Public Function GetDescricaoItem(item As String)
        Try
            Dim result As Item = banco.Query(Of Item)("SELECT CODVENDES AS Item, DESDET AS Descricao, INCINSS AS IncideINSS, INCIRRF AS IncideIRRF, INCFGTS AS IncideFGTS, Remun AS Remuneracao, BREMUN, VARIAVEL FROM AFPAI03 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CODVENDES = @Item", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, item}, transaction:=Nothing, buffered:=True).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar descrição do item!", 16)
            Return ""
        End Try
    End Function
    Public Function Insert(item As BloqueioItem) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' Codigo goes to CHAPA, Item to CODVENDES and Parcela to PARCELAS, while the period
            ' columns come from [Shared] and are written into the SQL text.
            banco.Execute("INSERT INTO AFWAI77 ( CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, CODVENDES, QUANTIDADE, PARCELAS ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @Codigo, @DIGITO, @Item, @QUANTIDADE, @PARCELA )", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(item As BloqueioItem) As Boolean
        Try
            Dim data As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            ' The row is found by CHAPA plus AntigoCODIVENDES, so the object must carry the item
            ' code it had before editing. This lets the same statement change CODVENDES itself:
            ' moving CHAPA 7 from item 10 to 12 needs AntigoCODIVENDES 10 and Item 12.
            banco.Execute("UPDATE AFWAI77 SET DIGITO = @Digito, CODVENDES = @Item, QUANTIDADE = @Quantidade, PARCELAS = @Parcela WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = @Codigo AND CODVENDES = @AntigoCODIVENDES", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Delete(item As BloqueioItem) As Boolean
        Try
            ' Removes only one CHAPA/item pair and leaves that CHAPA's other items in place; True
            ' is returned even when no row matched.
            banco.Execute("DELETE FROM AFWAI77 WHERE CHAPA = @Codigo AND CODVENDES = @Item AND CODEMP =" & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & "", item)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function List() As List(Of BloqueioItem)
        Try
            ' DISTINCT collapses a CHAPA's several item rows into one Codigo/NOME entry. The
            ' AFPAI09 join matches only company, firm and CHAPA, not the period.
            Dim result As List(Of BloqueioItem) = banco.Query(Of BloqueioItem)("SELECT DISTINCT A77.CHAPA AS Codigo, A9.NOME FROM AFWAI77 A77 INNER JOIN AFPAI09 A9 ON A77.CODEMP = A9.CODEMP AND A77.CODFIRMA = A9.CODFIRMA AND A77.CHAPA = A9.CHAPA WHERE A77.CODEMP = @Empresa AND A77.CODFIRMA = @Firma AND A77.ANO = @Ano AND A77.MES = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}, transaction:=Nothing, buffered:=True).ToList
            Return result
        Catch ex As Exception
            MsgBox("Erro ao Listar os registro!", 16)
            Return Nothing
        End Try
    End Function

    Public Function ListRelatorio() As List(Of BloqueioItem)
        Try
            ' Returns full report rows with name and item description in whatever order the server
            ' gives them. The inner joins leave out rows that lack a matching AFPAI09 or AFPAI03
            ' row.
            Dim result As List(Of BloqueioItem) = banco.Query(Of BloqueioItem)("SELECT A77.CHAPA AS Codigo, A9.NOME, A77.DIGITO, A77.CODVENDES AS Item, A3.DESDET, CONVERT (VARCHAR(10), A77.CODVENDES) + ' - ' + A3.DESDET AS DescricaoItem, A77.Quantidade, A77.Parcelas AS Parcela FROM AFWAI77 A77 INNER JOIN AFPAI09 A9 ON A77.CODEMP = A9.CODEMP AND A77.CODFIRMA = A9.CODFIRMA AND A77.CHAPA = A9.CHAPA INNER JOIN AFPAI03 A3 ON A3.CODEMP = A77.CODEMP AND A3.CODFIRMA = A77.CODFIRMA AND A3.ANO = A77.ANO AND A3.MES = A77.MES AND A3.CODVENDES = A77.CODVENDES WHERE A77.CODEMP = @Empresa AND A77.CODFIRMA = @Firma AND A77.ANO = @Ano AND A77.MES = @Mes", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}, transaction:=Nothing, buffered:=True).ToList
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ListRelatorioAlf() As List(Of BloqueioItem)
        Try
            ' Returns the same rows as ListRelatorio, with descriptions that start with a letter
            ' first, then ordered by DESDET and CHAPA. A description starting with a digit
            ' therefore comes after every one starting with a letter.
            Dim result As List(Of BloqueioItem) = banco.Query(Of BloqueioItem)("SELECT A77.CHAPA AS Codigo, A9.NOME, A77.DIGITO, A77.CODVENDES AS Item, A3.DESDET, CONVERT (VARCHAR(10), A77.CODVENDES) + ' - ' + A3.DESDET AS DescricaoItem, A77.Quantidade, A77.Parcelas AS Parcela FROM AFWAI77 A77 INNER JOIN AFPAI09 A9 ON A77.CODEMP = A9.CODEMP AND A77.CODFIRMA = A9.CODFIRMA AND A77.CHAPA = A9.CHAPA INNER JOIN AFPAI03 A3 ON A3.CODEMP = A77.CODEMP AND A3.CODFIRMA = A77.CODFIRMA AND A3.ANO = A77.ANO AND A3.MES = A77.MES AND A3.CODVENDES = A77.CODVENDES WHERE A77.CODEMP = @Empresa AND A77.CODFIRMA = @Firma AND A77.ANO = @Ano AND A77.MES = @Mes ORDER BY ( CASE WHEN A3.DESDET LIKE '[a-z]%' THEN 0 ELSE 1 END ), DESDET, A77.CHAPA", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}, transaction:=Nothing, buffered:=True).ToList
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function VerificaItem(codigo As String, item As Integer)
        Try
            ' Counts the rows for one CHAPA and item in the period, giving 0 when the pair is
            ' absent. The count is returned as an Object, and Nothing comes back after an error.
            Dim result As Integer = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFWAI77 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes AND CHAPA = @Codigo AND CODVENDES = @Item", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes, codigo, item}, transaction:=Nothing, buffered:=True).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Item!", 16)
            Return Nothing
        End Try
    End Function



End Class

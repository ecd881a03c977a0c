' Maintains AFPAI50 rows that link a code (CODVENDES) to the items forming its calculation base,
' each with a PROPORCIONAL value, all scoped to the company, firm, year and month in [Shared].
' Lookups join AFPAI03 on the same scope with CODVENDES equal to the AFPAI50 ITEM to fetch the
' item's short description. Query methods show a message box on error and return Nothing or 0.
' Insert, Delete and the two clone methods return False silently. The clone methods copy one
' code's item set to another firm and code.
Imports System.Data.SqlClient
Imports Dapper

Public Class BaseCalculoreciBusiness
    Inherits Connection

    ''' <summary>
    ''' The aliases put the code in Item and the component in ItemBase, the reverse of how
    ''' ListBaseCalculo fills the object. The extra True passed to Dapper is its buffered flag.
    ''' </summary>
    Function List() As List(Of BaseCalculo)
        Try
            Dim result As New List(Of BaseCalculo)
            result = banco.Query(Of BaseCalculo)("select codvendes as Item, item as ItemBase, Proporcional from AFPAI50 where codemp = @Empresa and codfirma = @Firma and ano = @Ano and mes = @Mes",
                                                New With {.empresa = [Shared].Empresa,
                                                          .firma = [Shared].Firma,
                                                          .ano = [Shared].Ano,
                                                          .mes = [Shared].Mes}, , True).ToList
            Return result
        Catch ex As Exception
            MsgBox("Erro ao listar Base de calculo!", MsgBoxStyle.Critical, "List")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The inner join drops any AFPAI50 item that has no AFPAI03 row in the same period, so the
    ''' list can be shorter than VerificaItem counts suggest.
    ''' </summary>
    Function ListBaseCalculo(Item As Integer) As List(Of BaseCalculo)
        Try
            Dim result As New List(Of BaseCalculo)
            result = banco.Query(Of BaseCalculo)("SELECT A50.CODVENDES, A50.ITEM, A3.DESRES AS DescricaoItem, A50.PROPORCIONAL " &
                                                 "FROM AFPAI50 A50 " &
                                                 "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A50.CODEMP AND A3.CODFIRMA = A50.CODFIRMA AND A3.ANO = A50.ANO AND A3.MES = A50.MES AND A3.CODVENDES = A50.ITEM " &
                                                 "WHERE A50.CODEMP = @Empresa AND A50.CODFIRMA = @Firma AND A50.ANO = @Ano AND A50.MES = @Mes AND A50.CODVENDES = @Item",
                                                 New With {.Empresa = [Shared].Empresa,
                                                           .Firma = [Shared].Firma,
                                                           .Ano = [Shared].Ano,
                                                           .Mes = [Shared].Mes,
                                                           .item = Item}, , True).ToList
            Return result
        Catch ex As Exception
            MsgBox("Erro ao listar Base de calculo!", MsgBoxStyle.Critical, "ListBaseCalculo")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' FirstOrDefault keeps only the first matching item. It yields Nothing when the code has no
    ''' items or none of them has an AFPAI03 description.
    ''' </summary>
    Function GetBaseCalculo(Item As Integer) As BaseCalculo
        Try
            Dim result As BaseCalculo
            result = banco.Query(Of BaseCalculo)("SELECT A50.ITEM AS ItemBase, A3.DESRES AS DescricaoItem " &
                                                 "FROM AFPAI50 A50 " &
                                                 "INNER JOIN AFPAI03 A3 ON A3.CODEMP = A50.CODEMP AND A3.CODFIRMA = A50.CODFIRMA AND A3.ANO = A50.ANO AND A3.MES = A50.MES AND A3.CODVENDES = A50.ITEM " &
                                                 "WHERE A50.CODEMP = @Empresa AND A50.CODFIRMA = @Firma AND A50.ANO = @Ano AND A50.MES = @Mes AND A50.CODVENDES = @Item",
                                                 New With {.Empresa = [Shared].Empresa,
                                                           .Firma = [Shared].Firma,
                                                           .Ano = [Shared].Ano,
                                                           .Mes = [Shared].Mes,
                                                           .item = Item}, , True).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao listar Base de calculo!", MsgBoxStyle.Critical, "ListBaseCalculo")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns how many rows pair Codigo with Item; 0 means the pair is absent. An error also
    ''' returns 0, after the message box.
    ''' </summary>
    Function VerificaItem(Codigo As Integer, Item As Integer) As Integer
        Try
            Dim result As Integer
            result = banco.Query(Of Integer)("SELECT COUNT (*) FROM AFPAI50 WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND Ano = @Ano  AND MES = @Mes  AND CODVENDES = @Codigo AND ITEM = @Item",
                                         New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .Codigo = Codigo, .item = Item}, , True).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar o Item!", MsgBoxStyle.Critical, "VerificaItem")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The scope values are concatenated into the SQL. CODVENDES, ITEM and PROPORCIONAL are bound
    ''' from the matching properties of base.
    ''' </summary>
    Function Insert(ByVal base As BaseCalculo) As Boolean
        Try
            Dim datalog As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("INSERT INTO AFPAI50 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, ITEM, PROPORCIONAL ) VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", @CODVENDES, @ITEM, @PROPORCIONAL)", base)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes only the single pairing of base's CODVENDES and Item within the current scope,
    ''' leaving the code's other items in place.
    ''' </summary>
    Function Delete(ByVal base As BaseCalculo) As Boolean
        Try
            banco.Execute("DELETE FROM AFPAI50 WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CODVENDES = @CODVENDES AND ITEM = @Item", base)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies every AFPAI50 row of source code item in the current scope into firm firma under code
    ''' codigo, keeping year, month, item and PROPORCIONAL. For example, with source code 10 holding
    ''' items 3 and 5, firma 2 and codigo 20 insert (2, 20, 3) and (2, 20, 5). A source with no rows
    ''' inserts nothing and still returns True.
    ''' </summary>
    Function ClonarAFPAI50(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim datalog As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("INSERT INTO AFPAI50 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, ITEM, PROPORCIONAL ) 
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & codigo & " AS CODVENDES, ITEM, PROPORCIONAL 
                           FROM
                            	AFPAI50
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
    ''' Same copy as ClonarAFPAI50 but with the roles swapped: codigo is the source code read in the
    ''' current scope and item is the code written under firm firma.
    ''' </summary>
    Function ClonarAFPAI50Manutencao(firma As Integer, codigo As Integer, item As Integer) As Boolean
        Try
            Dim datalog As String = Now.ToString("yyyy/MM/dd HH:mm:ss")
            banco.Execute("INSERT INTO AFPAI50 ( CODEMP, CODFIRMA, ANO, MES, CODVENDES, ITEM, PROPORCIONAL ) 
                           SELECT CODEMP, " & firma & " AS CODFIRMA, ANO, MES, " & item & " AS CODVENDES, ITEM, PROPORCIONAL 
                           FROM
                            	AFPAI50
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

' Reads and writes rows of the CADDESP table and exposes each one as a ContaEconomica. COD is
' renamed to CODIGO so that Dapper fills the CODIGO property. Every query runs on the banco
' connection inherited from Connection. Lookups, listings and first/last/previous/next navigation
' return Nothing when a query fails, and most of them show a message box first. Insert, Delete and
' Update report failure only through a False result. Update keys on COD and never changes it.
Imports Dapper
Imports Business.Shared

Public Class ContaEconomicaBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns Nothing both when no row has that code and when the query throws, so the result
    ''' alone does not tell the two cases apart.
    ''' </summary>
    Public Function GetContaEconomica(codigo As Integer) As ContaEconomica
        Try
            Dim economica = banco.Query(Of ContaEconomica)("SELECT COD AS CODIGO, GRAU, NOME FROM CADDESP WHERE COD = @CODIGO", New With {
                                                           .CODIGO = codigo
                                                           }).FirstOrDefault
            Return economica

        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' ORDER BY uses the CODIGO alias of COD, so the row with the highest code comes first and
    ''' FirstOrDefault picks it. An empty table yields Nothing.
    ''' </summary>
    Public Function GetLast() As ContaEconomica
        Try
            Dim economica = banco.Query(Of ContaEconomica)("SELECT COD AS CODIGO, GRAU, NOME FROM CADDESP ORDER BY CODIGO DESC").FirstOrDefault
            Return economica
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' SingleOrDefault gives Nothing for no match and throws for more than one match. That
    ''' exception is caught silently, so duplicate CODs also yield Nothing with no message.
    ''' </summary>
    Public Function GetSingle(codigo As String) As String
        Try
            Dim nome = banco.Query(Of String)(" SELECT NOME FROM CADDESP WHERE COD = @CODIGO", New With {
                                              .CODIGO = codigo
                                              }).SingleOrDefault
            Return nome

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Only grade 4 rows are listed, sorted by code. ListEconomica below returns every row with no
    ''' filter and no ordering.
    ''' </summary>
    Public Function List() As List(Of ContaEconomica)
        Try
            Dim contas = banco.Query(Of ContaEconomica)("SELECT COD AS CODIGO,GRAU,NOME FROM CADDESP WHERE GRAU = 4 ORDER BY COD").ToList
            Return contas
        Catch ex As Exception
            MsgBox("Erro ao carregar a lista de contas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function ListEconomica() As List(Of ContaEconomica)
        Try
            Dim contas = banco.Query(Of ContaEconomica)("SELECT COD AS CODIGO,GRAU,NOME FROM CADDESP").ToList
            Return contas
        Catch ex As Exception
            MsgBox("Erro ao carregar a lista de contas!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    Public Function Insert(contaEconomica As ContaEconomica) As Boolean
        Try
            banco.Execute("INSERT INTO CADDESP(COD,GRAU,NOME)VALUES(@CODIGO,@GRAU,@NOME)", contaEconomica)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the CODIGO of the passed object is used. Deleting a code that does not exist still
    ''' returns True, because Execute does not fail when zero rows are affected.
    ''' </summary>
    Public Function Delete(contaEconomica As ContaEconomica) As Boolean
        Try
            banco.Execute("DELETE FROM CADDESP WHERE COD = @CODIGO", contaEconomica)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' COD is the key and is not updated. A missing code affects no rows and still returns True.
    ''' </summary>
    Public Function Update(contaEconomica As ContaEconomica) As Boolean
        Try
            banco.Execute("UPDATE CADDESP SET GRAU = @GRAU, NOME = @NOME WHERE COD = @CODIGO", contaEconomica)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' On failure this returns 1, the same as one existing match, so a caller that accepts a code
    ''' only when the count is 0 will treat the code as taken.
    ''' </summary>
    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            Dim total = banco.Query(Of Integer)("SELECT COUNT(*) FROM CADDESP WHERE COD = @CODIGO", New With {
                                                .CODIGO = codigo
                                                }).SingleOrDefault
            Return total
        Catch ex As Exception
            MsgBox("Erro ao verificar o Código!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the count of grade 4 rows comes back as Object. On failure it
    ''' returns 1, as if one such row existed.
    ''' </summary>
    Public Function verificaGrau()
        Try
            Dim grau = banco.Query(Of Integer)("SELECT COUNT(*) FROM CADDESP WHERE GRAU = 4").FirstOrDefault
            Return grau
        Catch ex As Exception
            MsgBox("Erro ao verificar o Grau!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Mirrors GetLast with ascending order. It gives the row with the lowest code, or Nothing for
    ''' an empty table.
    ''' </summary>
    Public Function GetFirst() As ContaEconomica
        Try
            Dim contaEconomica = banco.Query(Of ContaEconomica)("SELECT COD AS CODIGO, GRAU, NOME FROM CADDESP ORDER BY CODIGO ASC").FirstOrDefault
            Return contaEconomica
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' With codes 10, 20 and 30 and codigo 20, the rows below 20 sorted descending put 10 first. At
    ''' the lowest code the query is empty and Nothing comes back, which looks the same to the
    ''' caller as an error.
    ''' </summary>
    Public Function GetPrevious(codigo As String) As ContaEconomica
        Try
            Dim contaEconomica = banco.Query(Of ContaEconomica)("SELECT COD AS CODIGO, GRAU, NOME FROM CADDESP WHERE COD < @CODIGO ORDER BY CODIGO DESC", New With {
                                                                .CODIGO = codigo
                                                                }).FirstOrDefault
            Return contaEconomica
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same pattern upward: from 20 it returns 30, and from 30 it returns Nothing.
    ''' </summary>
    Public Function GetNext(codigo As String) As ContaEconomica
        Try
            Dim contaEconomica = banco.Query(Of ContaEconomica)("SELECT COD AS CODIGO, GRAU, NOME FROM CADDESP WHERE COD > @CODIGO ORDER BY CODIGO ASC", New With {
                                                                .CODIGO = codigo
                                                                }).FirstOrDefault
            Return contaEconomica
        Catch ex As Exception
            MsgBox("Erro ao carregar o próximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function
End Class

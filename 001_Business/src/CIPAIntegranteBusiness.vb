' Reads and writes the member rows of a CIPA in the CIPA_Integrantes table through Dapper. It uses
' the banco connection and the Empresa and Firma values that the class inherits rather than
' declares. The reading queries join AFPAI09 on CODEMP, CODFIRMA and CHAPA to bring in the
' employee name as NomeFuncionario. They also alias each column to the matching CIPAIntegrante
' property name so Dapper can map it. InsertList and DeleteList each work on one whole CIPA at a
' time, keyed by its number plus the current Empresa and Firma, and every method catches its own
' failures and returns a value instead of throwing.
Imports Model
Imports Dapper
Public Class CIPAIntegranteBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns one member of the given CIPA, or Nothing when it has none or the query throws. Rows
    ''' are sorted by cipa then chapa ascending and FirstOrDefault takes the first, so the row
    ''' returned is the one with the smallest CHAPA: for members with CHAPA 35, 80 and 90 it returns
    ''' 35.
    ''' </summary>
    Public Function GetLast(IDCipa As Integer) As CIPAIntegrante
        Try
            ' The INNER JOIN drops any member whose CODEMP, CODFIRMA and CHAPA have no matching
            ' AFPAI09 row, so such a member is invisible here, in List and in GetSingle.
            ' Representividade is the spelling the CIPAIntegrante property uses (InsertList reads
            ' integrante.Representividade), so renaming either side breaks the mapping.
            Dim sql As String = "SELECT CIPA_Integrantes.CIPA AS Cipa, CIPA_Integrantes.CHAPA AS Chapa, " &
                                       "AFPAI09.NOME as NomeFuncionario, " &
                                       "CIPA_Integrantes.REPRESENTATIVIDADE AS Representividade, " &
                                       "CIPA_Integrantes.TIPO AS Tipo, " &
                                       "CIPA_Integrantes.ATRIBUICAO AS Atribuicao, " &
                                       "CIPA_Integrantes.MANDATO AS Mandato, " &
                                       "CIPA_Integrantes.DataInicio AS DataInicio, " &
                                       "CIPA_Integrantes.DataFim AS DataFim " &
                                  "FROM CIPA_Integrantes " &
                                  "INNER JOIN AFPAI09 on CIPA_Integrantes.CODEMP = AFPAI09.CODEMP and " &
                                                        "CIPA_Integrantes.CODFIRMA = AFPAI09.CODFIRMA and " &
                                                        "CIPA_Integrantes.CHAPA = AFPAI09.CHAPA " &
                                  "WHERE CIPA_Integrantes.codemp = @codemp " &
                                  "AND CIPA_Integrantes.codfirma = @codfirma " &
                                  "AND CIPA_Integrantes.CIPA = @IDCIPA " &
                                  "order by cipa asc, chapa asc"
            ' Dapper binds each property of the anonymous object to the @ parameter of that name,
            ' so IDCipa fills @IDCIPA and the CIPA number is the only filter the caller supplies.
            Return banco.Query(Of CIPAIntegrante)(sql, New With {.codemp = Empresa, .codFirma = Firma, .IDCipa = IDCipa}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetFirst() As CIPAIntegrante
        Try
            Dim sql As String = ""
            Return banco.Query(Of CIPAIntegrante)(sql, New With {.codemp = Empresa, .codFirma = Firma}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", 16)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(ID As Integer) As CIPAIntegrante
        Try
            Dim sql As String = ""
            Return banco.Query(Of CIPAIntegrante)(sql, New With {.Codemp = Empresa, .codFirma = Firma, .ID = ID}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", 16)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(ID As Integer) As CIPAIntegrante
        Try
            Dim sql As String = ""
            Return banco.Query(Of CIPAIntegrante)(sql, New With {.Codemp = Empresa, .codFirma = Firma, .ID = ID}).FirstOrDefault
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", 16)
            Return Nothing
        End Try
    End Function

    Public Function Delete(CIPAIntegrante As CIPAIntegrante) As Boolean
        Try
            Dim sql As String = ""
            banco.Execute(sql, New With {.codemp = Empresa, .codFirma = Firma})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns every member of one CIPA for the current Empresa and Firma, each with the employee
    ''' name from AFPAI09. There is no ORDER BY, so the list comes back in whatever order the
    ''' database returns. A CIPA with no members gives an empty list, while a failed query gives
    ''' Nothing, so callers must check for both.
    ''' </summary>
    Public Function List(IDCipa As Integer) As List(Of CIPAIntegrante)
        Try
            Dim sql As String = "SELECT CIPA_Integrantes.CIPA AS Cipa, CIPA_Integrantes.CHAPA AS Chapa, " &
                                   "AFPAI09.NOME as NomeFuncionario, " &
                                   "CIPA_Integrantes.REPRESENTATIVIDADE AS Representividade, " &
                                   "CIPA_Integrantes.TIPO AS Tipo, " &
                                   "CIPA_Integrantes.ATRIBUICAO AS Atribuicao, " &
                                   "CIPA_Integrantes.MANDATO AS Mandato, " &
                                   "CIPA_Integrantes.DataInicio AS DataInicio, " &
                                   "CIPA_Integrantes.DataFim AS DataFim " &
                              "FROM CIPA_Integrantes " &
                              "INNER JOIN AFPAI09 on CIPA_Integrantes.CODEMP = AFPAI09.CODEMP and " &
                                                    "CIPA_Integrantes.CODFIRMA = AFPAI09.CODFIRMA and " &
                                                    "CIPA_Integrantes.CHAPA = AFPAI09.CHAPA " &
                              "WHERE CIPA_Integrantes.codemp = @codemp " &
                              "AND CIPA_Integrantes.codfirma = @codFirma and CIPA_Integrantes.cipa = @cipa"
            Return banco.Query(Of CIPAIntegrante)(sql, New With {.codemp = Empresa, .codFirma = Firma, .cipa = IDCipa}).ToList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(cadastroCargo As CIPAIntegrante) As Boolean
        Try
            Dim sql As String = ""
            banco.Execute(sql, New With {.codemp = Empresa, .codFirma = Firma})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one CIPA_Integrantes row per list item, all under the CIPA number passed in IDCipa
    ''' rather than each item's own Cipa, with Empresa and Firma written as CODEMP and CODFIRMA.
    ''' DataFim and NomeFuncionario are not written. A Nothing or empty list inserts nothing and
    ''' still returns True.
    ''' </summary>
    Public Function InsertList(cipaIntegranteList As List(Of CIPAIntegrante), IDCipa As Integer) As Boolean
        Try
            If Not IsNothing(cipaIntegranteList) Then
                For Each integrante As CIPAIntegrante In cipaIntegranteList
                    Dim sql As String = "INSERT into CIPA_Integrantes( Codemp, codfirma, cipa, chapa, REPRESENTATIVIDADE, tipo, ATRIBUICAO, MANDATO, dataInicio) " &
                                            "VALUES ( @Codemp, @codfirma, @cipa, @chapa, @REPRESENTATIVIDADE, @tipo, @ATRIBUICAO, @MANDATO, @dataInicio)"
                    ' Each Execute runs on its own. If the third of five items fails, the loop
                    ' stops and the method returns False, and the first two rows already inserted
                    ' are not removed here.
                    banco.Execute(sql, New With {.CodEmp = Empresa, .codFirma = Firma, .cipa = IDCipa,
                                                 .chapa = integrante.Chapa, .REPRESENTATIVIDADE = integrante.Representividade,
                                                 .tipo = integrante.Tipo, .ATRIBUICAO = integrante.Atribuicao,
                                                 .MANDATO = integrante.Mandato, .dataInicio = integrante.DataInicio})

                Next
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(cadastroCargo As CIPAIntegrante) As Boolean
        Try
            Dim sql As String = ""
            banco.Execute(sql, New With {.codemp = Empresa, .codFirma = Firma})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaRegistro(cadastroCargo As CIPAIntegrante) As Integer
        Try
            Dim sql As String = ""
            Return banco.Query(Of Integer)(sql, New With {.codemp = Empresa, .codFirma = Firma}).SingleOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function ListarPesquisa()
        Try
            Dim sql As String = ""
            Return banco.Query(Of CIPAIntegrante)(sql, New With {.CODEMP = Empresa, .CodFirma = Firma, .ano = Ano, .mes = Mes}).ToList
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up a single member by the Cipa and Chapa of the object passed in, joined to AFPAI09
    ''' for the name. Returns Nothing when no row matches or the member has no AFPAI09 match. It
    ''' also returns Nothing when anything throws, including a Nothing argument, whose property read
    ''' fails inside the Try.
    ''' </summary>
    Public Function GetSingle(cadastroCargo As CIPAIntegrante) As CIPAIntegrante
        Try
            Dim sql As String = "SELECT CIPA_Integrantes.CIPA AS Cipa, CIPA_Integrantes.CHAPA AS Chapa, " &
                                       "AFPAI09.NOME AS NomeFuncionario, " &
                                       "CIPA_Integrantes.REPRESENTATIVIDADE AS Representividade, " &
                                       "CIPA_Integrantes.TIPO AS Tipo, " &
                                       "CIPA_Integrantes.ATRIBUICAO AS Atribuicao, " &
                                       "CIPA_Integrantes.MANDATO AS Mandato, " &
                                       "CIPA_Integrantes.DataInicio AS DataInicio, " &
                                       "CIPA_Integrantes.DataFim AS DataFim " &
                                  "FROM CIPA_Integrantes " &
                                  "INNER JOIN AFPAI09 " &
                                  "ON CIPA_Integrantes.CODEMP = AFPAI09.CODEMP " &
                                  "AND CIPA_Integrantes.CODFIRMA = AFPAI09.CODFIRMA " &
                                  "AND CIPA_Integrantes.CHAPA = AFPAI09.CHAPA " &
                                  "WHERE CIPA_Integrantes.codemp = @codemp " &
                                  "AND CIPA_Integrantes.codfirma = @codFirma " &
                                  "AND CIPA_Integrantes.CIPA = @cipa " &
                                  "and CIPA_Integrantes.CHAPA = @chapa ORDER BY cipa asc, chapa asc"

            Return banco.Query(Of CIPAIntegrante)(sql, New With {.codemp = Empresa, .codFirma = Firma, .cipa = cadastroCargo.Cipa, .chapa = cadastroCargo.Chapa}).FirstOrDefault
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes all member rows of one CIPA for the current Empresa and Firma. The affected-row
    ''' count from Execute is ignored, so deleting a CIPA with no members still returns True, and
    ''' only an exception gives False.
    ''' </summary>
    Public Function DeleteList(Cipa As Integer) As Boolean
        Try
            Dim sql As String = "DELETE FROM CIPA_Integrantes WHERE CIPA_Integrantes.CODEMP = @CODEMP and CIPA_Integrantes.CODFIRMA = @codFirma and CIPA_Integrantes.CIPA = @cipa"
            banco.Execute(sql, New With {.codemp = Empresa, .codFirma = Firma, .cipa = Cipa})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

Imports Model
Imports Dapper

''' <summary>
''' Reads employee data joined from AFPAI12, AFPAI09 and AFPAI07 through the `banco` connection
''' inherited from Connection.
''' </summary>
Public Class ItemAdicionalTempoServicoBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the distinct employees, with code, name, admission date and CGFUNCAO, whose joined
    ''' rows satisfy the caller's condition. Sql is inserted verbatim as the whole WHERE clause. It
    ''' must therefore be a complete condition written against the aliases A12, A9 and A7, since no
    ''' period or company filter is added here.
    ''' </summary>
    Public Function VerificaFuncionarioItemAdicional(Sql As String, periodoFim As String) As List(Of ItemAdicionalTempoServico)
        Try
            ' The AFPAI09 join matches on CHAPA without DIGITO. DISTINCT merges the repeated rows
            ' that several AFPAI12 entries of one employee produce.
            Dim listaFuncionarios As List(Of ItemAdicionalTempoServico) = banco.Query(Of ItemAdicionalTempoServico)("SELECT DISTINCT " &
                                                                                            "A12.CHAPA AS Codigo, " &
                                                                                            "A9.NOME AS Nome, " &
                                                                                            "A7.DTAADMISSAO AS DataAdmissao, " &
                                                                                            "A7.CGFUNCAO " &
                                                                                        "FROM AFPAI12 A12 " &
                                                                                        "INNER JOIN AFPAI09 A9 ON A9.CODEMP = A12.CODEMP AND A9.CODFIRMA = A12.CODFIRMA AND A9.CHAPA = A12.CHAPA " &
                                                                                        "INNER JOIN AFPAI07 A7 ON A7.CODEMP = A12.CODEMP AND A7.CODFIRMA = A12.CODFIRMA AND A7.ANO = A12.ANO AND A7.MES = A12.MES AND A7.CHAPA = A12.CHAPA " &
                                                                                        "WHERE " & Sql & "").ToList
            Return listaFuncionarios

        Catch ex As Exception
            ' On failure the message box is shown from this data layer, and the caller receives
            ' Nothing instead of a list.
            MsgBox("Erro ao listar os funcionários!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


End Class

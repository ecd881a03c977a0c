' Reads and writes the action rows of the CIPA_Acoes table that belong to one CIPA, always
' filtered by the company and firm held in [Shared]. Queries run through the inherited banco
' connection with Dapper, and the SQL column aliases map each column onto the CIPAAcao property of
' the same name. DeleteList removes every action of a CIPA and InsertList adds a list of actions
' to it, so the pair run in that order replaces a CIPA's whole action set, while InsertList alone
' only adds rows. Errors are caught and turned into return values such as Nothing, False or 0, a
' few after a message box.
Imports System.Data.SqlClient
Imports Dapper

Public Class CIPAAcaoBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns the action with the highest CODIGO for CIPA IDCipa in the current company and firm.
    ''' For example, with actions coded 1, 2 and 5, ORDER BY CODIGO desc with TOP 1 yields code 5.
    ''' Returns Nothing when the CIPA has no actions or the query throws.
    ''' </summary>
    Public Function GetLast(ByVal IDCipa As Integer) As CIPAAcao
        Try

            Dim sql As String = "SELECT top 1 CIPA_Acoes.CODIGO as Codigo, CIPA_Acoes.DESCRICAO as Descricao, CIPA_Acoes.TIPO as Tipo, CIPA_Acoes.DATA_PREVISTA as DataPrevista, CIPA_Acoes.OBSERVACOES as Observacoes, CIPA_Acoes.DATA_REALIZACAO as DataRealizacao, CIPA_Acoes.CONCLUSAO_RESUMIDA as ConclusaoResumida, CIPA_Acoes.DOCUMENTO as Documento FROM CIPA_Acoes WHERE CIPA_Acoes.CODEMP = @Codemp and CIPA_Acoes.CODFIRMA = @CodFirma and CIPA_Acoes.CIPA = @IDCipa ORDER BY CIPA_Acoes.CODIGO desc"

            ' TOP 1 gives at most one row, and FirstOrDefault turns zero rows into Nothing.
            Dim Resultado = banco.Query(Of CIPAAcao)(sql, New With {.Codemp = [Shared].Empresa, .CodFirma = [Shared].Firma, .Ano = [Shared].Ano, .Mes = [Shared].Mes, .IDCipa = IDCipa}).FirstOrDefault

            Return Resultado

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function GetFirst() As CIPAAcao
        Try

            Dim sql As String = ""

            Dim Resultado = banco.Query(Of CIPAAcao)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma}).FirstOrDefault
            Return Resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function GetNext(ByVal ID As Integer) As CIPAAcao

        Try

            Dim sql As String = ""

            Dim Resultado = banco.Query(Of CIPAAcao)(sql, New With {.codemp = [Shared].Empresa, .codfirma = [Shared].Firma, .id = ID}).FirstOrDefault
            Return Resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro !", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function GetPrevious(ByVal ID As Integer) As CIPAAcao

        Try

            Dim sql As String = ""

            Dim Resultado = banco.Query(Of CIPAAcao)(sql, New With {.codemp = [Shared].Empresa, .codfirma = [Shared].Firma, .id = ID}).FirstOrDefault
            Return Resultado

        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    Public Function Delete(ByVal cadastroCargo As CIPAAcao) As Boolean
        Try
            Dim sql As String = ""

            banco.Execute(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns every action of CIPA IDCipa for the current company and firm, in no defined order
    ''' because there is no ORDER BY. Callers must handle two different results: an empty list when
    ''' the CIPA has no actions, and Nothing when the query throws.
    ''' </summary>
    Public Function List(ByVal IDCipa As Integer) As List(Of CIPAAcao)

        Try

            Dim sql As String = "SELECT CIPA_Acoes.CODIGO as Codigo, CIPA_Acoes.DESCRICAO as Descricao, CIPA_Acoes.Tipo as Tipo, CIPA_Acoes.DATA_PREVISTA as DataPrevista, CIPA_Acoes.OBSERVACOES as Observacoes, CIPA_Acoes.DATA_REALIZACAO as DataRealizacao, CIPA_Acoes.CONCLUSAO_RESUMIDA as ConclusaoResumida, CIPA_Acoes.DOCUMENTO as Documento FROM CIPA_Acoes where CIPA_Acoes.CODEMP = @CodEmp and CIPA_Acoes .CODFIRMA = @CodFirma and CIPA_Acoes.CIPA = @Cipa"

            Dim Resultado = banco.Query(Of CIPAAcao)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .cipa = IDCipa}).ToList
            Return Resultado

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts each item as a new row under CIPA cipa, with company and firm taken from [Shared].
    ''' Rows are written one statement at a time and no transaction is used. A failure partway
    ''' through therefore leaves the earlier rows in place and returns False. A Nothing list writes
    ''' nothing and returns True.
    ''' </summary>
    Public Function InsertList(ByVal listCipaAcao As List(Of CIPAAcao), ByVal cipa As Integer) As Boolean

        Try
            If Not IsNothing(listCipaAcao) Then

                ' Codes are not generated here, so each item's Codigo is stored exactly as the
                ' caller supplied it.
                For Each item In listCipaAcao

                    ' The statement text is the same on every pass. Only the parameter object
                    ' built below changes per item.
                    Dim sql As String = "INSERT INTO CIPA_Acoes( codemp, codfirma, cipa, codigo, descricao, tipo, DATA_PREVISTA, OBSERVACOES, DATA_REALIZACAO, CONCLUSAO_RESUMIDA, Documento) VALUES ( @codemp, @codfirma, @cipa, @codigo, @descricao, @tipo, @DATA_PREVISTA, @OBSERVACOES, @DATA_REALIZACAO, @CONCLUSAO_RESUMIDA, @Documento )"

                    banco.Execute(sql, New With {.CodEmp = [Shared].Empresa, .codFirma = [Shared].Firma, .cipa = cipa, .codigo = item.Codigo, .DATA_PREVISTA = item.DataPrevista, .descricao = item.Descricao, .OBSERVACOES = item.Observacoes, .tipo = item.Tipo, .DATA_REALIZACAO = item.DataRealizacao, .CONCLUSAO_RESUMIDA = item.ConclusaoResumida, .Documento = item.Documento})
                Next
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Update(ByVal cadastroCargo As CIPAAcao) As Boolean
        Try

            Dim sql As String = ""

            banco.Execute(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaRegistro(ByVal cadastroCargo As CIPAAcao) As Integer
        Try
            Dim sql As String = ""
            Dim resultado = banco.Query(Of Integer)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma}).SingleOrDefault
            Return resultado
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function ListarPesquisa()
        Try
            Dim sql As String = ""

            Dim cargos As List(Of CIPAAcao) = banco.Query(Of CIPAAcao)(sql, New With {.CODEMP = [Shared].Empresa, .CodFirma = [Shared].Firma, .ano = [Shared].Ano, .mes = [Shared].Mes}).ToList
            Return cargos
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetSingle(ByVal cadastroCargo As CIPAAcao) As CIPAAcao
        Try
            Dim sql As String = ""
            Dim cargos As CIPAAcao = banco.Query(Of CIPAAcao)(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma}).FirstOrDefault
            Return cargos
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Removes every action of the given CIPA in the current company and firm. Execute's
    ''' affected-row count is ignored, so this returns True even when no row matched.
    ''' </summary>
    Public Function DeleteList(ByVal cipa As Integer) As Boolean
        Try
            Dim sql As String = "DELETE FROM CIPA_Acoes WHERE CIPA_Acoes.CODEMP = @codemp and CIPA_Acoes.codfirma = @codFirma and CIPA_Acoes.CIPA = @CIPA"

            banco.Execute(sql, New With {.codemp = [Shared].Empresa, .codFirma = [Shared].Firma, .CIPA = cipa})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

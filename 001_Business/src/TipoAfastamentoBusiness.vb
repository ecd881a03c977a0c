' Reads and writes rows of the MOTIVOAFAST table through Dapper on banco, mapping each row to
' TipoAfastamento. Lookup by code, first and last, and previous and next by code give
' record-by-record navigation ordered by CODIGO, while GeraCodigo and VerificaCodigo help pick a
' code before Insert. Every method catches exceptions and reports failure through its return value
' (Nothing, False, 1 or -1), and some also show a message box. VerificaTabelaBanco probes the
' table, and AlteraTableMOTIVOAFAST adds the NaoCalculo column that the select, insert and update
' statements all name.
Imports Dapper

Public Class TipoAfastamentoBusiness
    Inherits Connection

    Public Function GetTipoAfastamento(codigo As Integer) As TipoAfastamento
        Try
            ' FirstOrDefault yields Nothing when no row has the code. A database error also
            ' returns Nothing, after a message box, so a Nothing result alone does not say which
            ' case happened.
            Dim TipoAfastamento As TipoAfastamento = banco.Query(Of TipoAfastamento)("SELECT CODIGO, MOTIVO, TIPO, RAIS, CodMotRais, CodMotSefip, CodMotESocial, FERIAS, LICENCIAPREMIO, DECIMOTERCEIRO, TEMPOSERVICO, PROGRESSAO, SITUACAO, NaoCalculo FROM MOTIVOAFAST WHERE CODIGO = @CODIGO", New With {.CODIGO = codigo}).FirstOrDefault
            Return TipoAfastamento
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As TipoAfastamento
        Try
            ' Descending order on CODIGO puts the highest code first. An empty table yields
            ' Nothing.
            Dim TipoAfastamento As TipoAfastamento = banco.Query(Of TipoAfastamento)("SELECT CODIGO, MOTIVO, TIPO, RAIS, CodMotRais, CodMotSefip, CodMotESocial, FERIAS, LICENCIAPREMIO, DECIMOTERCEIRO, TEMPOSERVICO, PROGRESSAO, SITUACAO, NaoCalculo FROM MOTIVOAFAST ORDER BY CODIGO DESC").FirstOrDefault
            Return TipoAfastamento
        Catch ex As Exception
            MsgBox("Erro ao Carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of TipoAfastamento)
        Try
            ' An empty table gives an empty list. An error gives Nothing with no message, so
            ' callers should check for Nothing before iterating.
            Dim TipoAfastamento As List(Of TipoAfastamento) = banco.Query(Of TipoAfastamento)("SELECT CODIGO, MOTIVO, TIPO, RAIS, CodMotRais, CodMotSefip, CodMotESocial, FERIAS, LICENCIAPREMIO, DECIMOTERCEIRO, TEMPOSERVICO, PROGRESSAO, SITUACAO, NaoCalculo FROM MOTIVOAFAST ORDER BY CODIGO  ").ToList
            Return TipoAfastamento
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Delete(tipoAfastamento As TipoAfastamento) As Boolean
        Try
            ' Dapper binds @CODIGO from the object's CODIGO property. True only means no exception
            ' was raised, and it is also returned when no row matched.
            banco.Execute("DELETE FROM MOTIVOAFAST WHERE CODIGO = @CODIGO", tipoAfastamento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaCodigo(codigo As Integer) As Integer
        Try
            ' The count is 0 when the code is free and above 0 when it is already in use.
            Dim result = banco.Query(Of Integer)("SELECT COUNT(*) FROM MOTIVOAFAST WHERE CODIGO = @CODIGO", New With {.CODIGO = codigo}).SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao verificar Código!", MsgBoxStyle.Critical)
            ' On error the method returns 1, so the code reads as already taken.
            Return 1
        End Try
    End Function

    Public Function GeraCodigo() As Integer?
        Try
            ' The result is a nullable Integer because MAX over an empty table gives NULL, which
            ' comes back as Nothing.
            Dim result = banco.Query(Of Integer?)("SELECT MAX(CODIGO) FROM MOTIVOAFAST").SingleOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao gerar código!", MsgBoxStyle.Critical)
            ' Returning -1 keeps an error distinct from the Nothing of an empty table.
            Return -1
        End Try
    End Function

    Public Function Insert(tipoAfastamento As TipoAfastamento) As Boolean
        Try
            ' All fourteen columns, including CODIGO, are bound by name from the object's
            ' properties, so the code must be set before calling, for example from GeraCodigo.
            banco.Execute("INSERT INTO MOTIVOAFAST (CODIGO, MOTIVO, TIPO, RAIS, CodMotRais, CodMotSefip, CodMotESocial, FERIAS, LICENCIAPREMIO, DECIMOTERCEIRO, TEMPOSERVICO, PROGRESSAO, SITUACAO, NaoCalculo) VALUES ( @CODIGO, @MOTIVO, @TIPO, @RAIS, @CodMotRais, @CodMotSefip, @CodMotESocial, @FERIAS, @LICENCIAPREMIO, @DECIMOTERCEIRO, @TEMPOSERVICO, @PROGRESSAO, @SITUACAO, @NaoCalculo)", tipoAfastamento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(tipoAfastamento As TipoAfastamento) As Boolean
        Try
            ' CODIGO is used only in WHERE to find the row and is never changed. The other
            ' thirteen columns are all overwritten.
            banco.Execute("UPDATE MOTIVOAFAST SET MOTIVO = @MOTIVO, TIPO = @TIPO, RAIS = @RAIS, CodMotRais = @CodMotRais, CodMotSefip = @CodMotSefip, CodMotESocial = @CodMotESocial, FERIAS = @FERIAS, LICENCIAPREMIO = @LICENCIAPREMIO, DECIMOTERCEIRO = @DECIMOTERCEIRO, TEMPOSERVICO = @TEMPOSERVICO, PROGRESSAO = @PROGRESSAO, SITUACAO = @SITUACAO, NaoCalculo = @NaoCalculo WHERE CODIGO = @CODIGO", tipoAfastamento)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetFirst() As TipoAfastamento
        Try
            Dim result = banco.Query(Of TipoAfastamento)("SELECT CODIGO,MOTIVO,TIPO,RAIS,CodMotRais, CodMotSefip, CodMotESocial, FERIAS, LICENCIAPREMIO, DECIMOTERCEIRO, TEMPOSERVICO, PROGRESSAO, SITUACAO, NaoCalculo FROM MOTIVOAFAST ORDER BY CODIGO ASC").FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o primeiro registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetPrevious(codigo As String) As TipoAfastamento
        Try
            ' Strictly-less plus descending order picks the nearest lower code. With codes 3, 5
            ' and 8 and 5 passed, row 3 comes back. At the first record the result is Nothing.
            Dim result = banco.Query(Of TipoAfastamento)("SELECT CODIGO,MOTIVO,TIPO,RAIS,CodMotRais, CodMotSefip, CodMotESocial, FERIAS, LICENCIAPREMIO, DECIMOTERCEIRO, TEMPOSERVICO, PROGRESSAO, SITUACAO, NaoCalculo FROM MOTIVOAFAST WHERE CODIGO < @CODIGO ORDER BY CODIGO DESC", New With {.CODIGO = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro anterior!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetNext(codigo As String) As TipoAfastamento
        Try
            ' Strictly-greater plus ascending order picks the nearest higher code. With codes 3, 5
            ' and 8 and 5 passed, row 8 comes back. Past the last record the result is Nothing.
            Dim result = banco.Query(Of TipoAfastamento)("SELECT CODIGO,MOTIVO,TIPO,RAIS,CodMotRais, CodMotSefip, CodMotESocial, FERIAS, LICENCIAPREMIO, DECIMOTERCEIRO, TEMPOSERVICO, PROGRESSAO, SITUACAO, NaoCalculo FROM MOTIVOAFAST WHERE CODIGO > @CODIGO ORDER BY CODIGO ASC", New With {.CODIGO = codigo}).FirstOrDefault
            Return result
        Catch ex As Exception
            MsgBox("Erro ao carregar o proximo registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function VerificaTabelaBanco() As Boolean
        Try
            ' The count is discarded, because the query only tests whether MOTIVOAFAST can be
            ' read. Any error, such as a missing table, yields False.
            banco.Query(Of Integer)("SELECT COUNT(*) FROM MOTIVOAFAST").FirstOrDefault()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function AlteraTableMOTIVOAFAST() As Boolean
        Try
            ' Adds the NaoCalculo bit column that the other statements name. Any error, such as
            ' the column already existing, returns False.
            banco.Execute("ALTER TABLE MOTIVOAFAST ADD NaoCalculo bit")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

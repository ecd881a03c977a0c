' Reads and writes the single TbAudesp settings row for the company and firm held in [Shared];
' every statement filters on those two keys. Callers can test for the row, add the
' HistoricoLotacaoAfastamento column, set that flag, and load, insert or update the row. Errors
' never propagate: each method maps them to False, Nothing or 1, and two of them also show a
' message box.
Imports Dapper

Public Class AudespBusiness
    Inherits Connection

    Public Function VerificaTabelaTbAudesp() As Boolean
        Try
            ' Any count above zero means the row exists; a failed query also reports False.
            Dim Todos As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM TbAudesp WHERE CODEMP = @Empresa AND CODFIRMA = @Firma", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).FirstOrDefault
            Return If(Todos = 0, False, True)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function AlteraTableTbAudesp() As Boolean
        Try
            ' Any error, such as the column already being present, turns into False.
            banco.Execute("ALTER TABLE TbAudesp ADD HistoricoLotacaoAfastamento bit")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function UpdateHistoricoLotacao() As Boolean
        Try
            banco.Execute("UPDATE TbAudesp SET HistoricoLotacaoAfastamento = 1 WHERE CODEMP = @Empresa and  CODFIRMA = @Firma", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetLast() As Audesp
        Dim registro As Audesp
        Try
            ' With no ORDER BY, this is whichever matching row the server returns first. First
            ' throws when there is none, which shows the message and returns Nothing.
            registro = banco.Query(Of Audesp)("SELECT Codigo, TipoEntidade, NomeEntidade, CadastroEntidade, GeraFirma, GeraFirmaVerba, CaminhoXSD, HistoricoLotacaoAtivo, HistoricoLotacaoAfastamento FROM TbAudesp WHERE CODEMP = @empresa AND Codfirma = @firma", New With {.Empresa = [Shared].Empresa, .firma = [Shared].Firma}).First
            Return registro
        Catch ex As Exception
            MsgBox("Erro ao Carrega último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function List() As List(Of Audesp)
        Dim registros As List(Of Audesp)
        Try
            registros = banco.Query(Of Audesp)("SELECT Codigo, TipoEntidade, NomeEntidade, CadastroEntidade, GeraFirma, GeraFirmaVerba, caminhoXSD, HistoricoLotacaoAtivo, HistoricoLotacaoAfastamento FROM TbAudesp WHERE CODEMP = @empresa AND Codfirma = @firma", New With {.Empresa = [Shared].Empresa, .firma = [Shared].Firma}).ToList
            Return registros
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function Insert(ByVal audesp As Audesp) As Boolean
        Try
            ' Parameters come from the Audesp properties, with Empresa and Firma added, so each
            ' property named in the SQL must exist on Audesp.
            Dim parametros As New DynamicParameters(audesp)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            banco.Execute("INSERT INTO TbAudesp (CODEMP,CodFirma, Codigo, TipoEntidade, NomeEntidade, CadastroEntidade,GeraFirma, GeraFirmaVerba, CaminhoXSD, HistoricoLotacaoAtivo, HistoricoLotacaoAfastamento) VALUES(@Empresa, @Firma,@Codigo, @TipoEntidade, @NomeEntidade, @CadastroEntidade,@GeraFirma, @GeraFirmaVerba, @CaminhoXSD, @HistoricoLotacaoAtivo, @HistoricoLotacaoAfastamento)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(ByVal audesp As Audesp) As Boolean
        Try
            Dim parametros As New DynamicParameters(audesp)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            ' Every row for the company and firm is overwritten.
            banco.Execute("UPDATE TbAudesp SET Codigo = @Codigo, TipoEntidade = @TipoEntidade, NomeEntidade = @NomeEntidade, CadastroEntidade = @CadastroEntidade, GeraFirma = @GeraFirma, GeraFirmaVerba = @GeraFirmaVerba, CaminhoXSD = @CaminhoXSD, HistoricoLotacaoAtivo = @HistoricoLotacaoAtivo, HistoricoLotacaoAfastamento = @HistoricoLotacaoAfastamento WHERE CODEMP = @Empresa and  CODFIRMA = @Firma", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function VerificaDados(ByVal audesp As Audesp) As Integer
        Dim rowCount As Integer = 0
        Try
            ' COUNT returns exactly one row, so SingleOrDefault cannot fail on cardinality.
            rowCount = banco.Query(Of Integer)("SELECT COUNT(*) FROM TbAudesp WHERE CODEMP = @Empresa and Codfirma = @Firma", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).SingleOrDefault
            Return rowCount
        Catch ex As Exception
            MsgBox("Erro ao verificar os dados do Audesp!", MsgBoxStyle.Critical)
            ' A failure reports 1, the same answer as one existing row.
            Return 1
        End Try
    End Function

End Class

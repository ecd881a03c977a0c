' Reads and writes the RAIS row of the company and firm in [Shared], with one row per ANOBASE.
' GetRais fetches a given year and GetLast the most recent one, both mapping CODMUN and NATJUR to
' CodigoMunicipio and NaturezaJuridica. VerificaDados counts rows for the year in [Shared].Ano.
' All three writes key the row by [Shared].Ano rather than by the object's own AnoBase.
Imports System.Data.SqlClient
Imports Dapper
Public Class RaisBusiness
    Inherits Connection
    ''' <summary>
    ''' Pegar o registro da RAIS do ano base
    ''' </summary>
    ''' <returns>objeto Rais</returns>
    Public Function GetRais(ByVal anoBase As String) As Rais
        Try
            ' Uses the anoBase argument instead of [Shared].Ano, so it can read any year; a year
            ' with no row gives Nothing.
            Return banco.Query(Of Rais)("SELECT CODMUN AS CODIGOMUNICIPIO, NATJUR AS NaturezaJuridica, AnoBase, RESPONSA, MESBASE, PAT, PORTE, OPCAO, QTD1, QTD2 " +
                                        "FROM RAIS WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANOBASE = @ANOBASE", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .AnoBase = anoBase}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As Rais
        Try
            ' Ordering by ANOBASE descending and taking the first row gives the latest year
            ' recorded for this company and firm.
            Return banco.Query(Of Rais)("SELECT CODMUN AS CODIGOMUNICIPIO, NATJUR AS NaturezaJuridica, AnoBase, RESPONSA, MESBASE, PAT, PORTE, OPCAO, QTD1, QTD2 " +
                                        "FROM RAIS WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY ANOBASE DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma}).FirstOrDefault()
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Verificar se existe dados da empresa
    ''' </summary>
    ''' <returns>valor inteiro</returns>
    Public Function VerificaDados() As Integer
        Try
            ' Returns the row count for the current year, which is 0 when the year is absent; on
            ' error it returns 1, so a failed check reads as data already present.
            Return banco.Query(Of Integer)("SELECT COUNT(*) FROM Rais WHERE CODEMP = @Empresa and Codfirma = @Firma AND ANOBASE = @Ano",
                                           New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = [Shared].Ano}).SingleOrDefault
        Catch ex As Exception
            MsgBox("Erro ao verificar os dados da Rais!", MsgBoxStyle.Critical)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Atualizar todos os dados da Rais
    ''' </summary>
    ''' <returns>True - False</returns>
    Public Function UpdateRais(ByVal rais As Rais) As Boolean
        Try
            Dim parametros As New DynamicParameters(rais)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            parametros.Add("Ano", [Shared].Ano)
            ' MESBASE is not taken from the object: the literal 12 is concatenated into the SQL
            ' text, so every row saved here has base month 12.
            banco.Execute("UPDATE RAIS SET CODMUN = @CODIGOMUNICIPIO, NATJUR = @NATUREZAJURIDICA, RESPONSA =@RESPONSA, " &
                          "MESBASE = " & 12 & ", PAT = @PAT, PORTE = @PORTE, OPCAO = @OPCAO, QTD1 = @QTD1, QTD2 = @QTD2 " &
                          "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANOBASE = @Ano", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' DAO Atualizar dados da rais
    ''' </summary>
    ''' <param name="rais">Objeto rais</param>
    ''' <returns>True - False</returns>
    Public Function Update(ByVal rais As Rais) As Boolean
        Try
            ' Changes only CODMUN and NATJUR and leaves RESPONSA, PAT, PORTE, OPCAO, QTD1 and QTD2
            ' as they are, unlike UpdateRais.
            banco.Execute("UPDATE RAIS SET CODMUN = @CodigoMunicipio, NATJUR = @NaturezaJuridica " +
                          "WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA  AND ANOBASE = @ANOBASE", New With {
                                .CodigoMunicipio = rais.CodigoMunicipio, .NaturezaJuridica = rais.NaturezaJuridica,
                                .Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .AnoBase = [Shared].Ano})

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' DAO Inserir Dados da rais 
    ''' </summary>
    ''' <param name="rais">Objeto rais</param>
    ''' <returns>True - False</returns>
    Public Function Insert(ByVal rais As Rais) As Boolean
        Try
            Dim parametros As New DynamicParameters(rais)
            parametros.Add("Empresa", [Shared].Empresa)
            parametros.Add("Firma", [Shared].Firma)
            parametros.Add("Ano", [Shared].Ano)
            ' AnoBase is filled from [Shared].Ano through @Ano, and MESBASE is fixed at 12 as in
            ' UpdateRais. Nothing here checks for an existing row of that year; VerificaDados
            ' gives that count.
            banco.Execute("INSERT INTO RAIS ( CODEMP, CODFIRMA, CODMUN, NATJUR, AnoBase, RESPONSA, MESBASE, PAT, PORTE, OPCAO, QTD1, QTD2 ) " &
                          "VALUES ( @Empresa, @Firma, @CODIGOMUNICIPIO, @NATUREZAJURIDICA, @Ano, @RESPONSA, 12, @PAT, @PORTE, @OPCAO, @QTD1, @QTD2 ) ", parametros)
            Return True
        Catch ex As Exception
            ' Exceptions are swallowed and turned into False, with no message shown.
            Return False
        End Try
    End Function
End Class

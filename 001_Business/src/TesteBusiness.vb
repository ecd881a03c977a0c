' Queries employees and their dependents for the company, firm, year and month held in [Shared].
' Employee names come from AFPAI07 joined with AFPAI09, and dependents come from AFPAI08. Each
' method returns Nothing when its query throws.
Imports Connections
Imports Model
Imports Dapper
Imports System.Data.SqlClient
Public Class TesteBusiness
    Inherits Connection
    Public Function GetLast() As List(Of FuncionarioDepend)
        Try
            ' Returns every employee of the period whose ATIVID is not 1, ordered by chapa, rather
            ' than a single record. Rows with a null ATIVID are also left out by the <>
            ' comparison.
            Dim item = banco.Query(Of FuncionarioDepend)("SELECT A7.CHAPA AS CODIGO, A9.NOME, A9.DTNASC AS DataNascimento FROM AFPAI07 A7 LEFT JOIN AFPAI09 A9 ON A7.CODEMP = A9.CODEMP AND A7.CODFIRMA = A9.CODFIRMA AND A7.CHAPA = A9.CHAPA WHERE A7.CODEMP = @EMPRESA AND A7.CODFIRMA = @FIRMA AND A7.ANO = @ANO AND A7.MES = @MES AND A7.ATIVID <> 1 ORDER BY CODIGO ", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList
            Return item
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function
    Public Function ListDependente() As List(Of DetalheDepend)
        Try
            ' Covers the dependents of all employees in the period; each row carries Chapa to show
            ' which employee it belongs to.
            Dim query = banco.Query(Of DetalheDepend)("SELECT CHAPA, CODIGO, NOMDEP AS Nome, DTNASC AS DATANASCIMENTO, SEXO, PARENTESCO FROM AFPAI08 A8 WHERE A8.CODEMP = @EMPRESA AND A8.CODFIRMA = @FIRMA AND A8.ANO = @ANO AND A8.MES = @MES", New With {[Shared].Empresa, [Shared].Firma, [Shared].Ano, [Shared].Mes}).ToList
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Function List(funcionario As Integer, Optional codfirma As Integer? = 0) As List(Of DetalheDepend)
        If (codfirma = 0) Then
            codfirma = [Shared].Firma
        End If
        Try
            Dim query = banco.Query(Of DetalheDepend)("SELECT CHAPA, DIGITO, CODIGO, NOMDEP AS Nome, DTNASC AS DATANASCIMENTO, PARENTESCO, TipoDependente, SEXO, DEPENIR AS IMPOSTORENDA, DEPENSF AS SALARIOFAMILIA, DEPTRABALHA AS TRABALHA, DEPCIC AS USACPF, DEPEST AS ESTUDANTE, DEPDEFFIS AS DEFICIENTE, PLANOSAUDE, CPF, DT_VD AS DataValidade, CodVenDes AS Item FROM AFPAI08 A8 WHERE A8.CODEMP = @EMPRESA AND A8.CODFIRMA = @FIRMA AND A8.ANO = @ANO AND A8.MES = @MES AND A8.chapa= @funcionario",
                                           New With {[Shared].Empresa, .Firma = codfirma, [Shared].Ano, [Shared].Mes, funcionario}).ToList
            Return query
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class

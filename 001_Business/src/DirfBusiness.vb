' Reads and writes DIRF rows, one per company, firm and base year, keyed by the Empresa, Firma and
' Ano values held in [Shared]. The two read methods return a Dirf or Nothing. Insert and Update
' build their parameters from the Dirf's own properties plus that shared key, and VerificaDados
' counts the row for the current key so a caller can choose between Insert and Update. Read and
' count failures show a message box, while write failures only return False.
Imports System.Data.SqlClient
Imports Dapper

Public Class DirfBusiness
    Inherits Connection

    Public Function GetDirf(anoBase As String) As Dirf
        Try
            ' FirstOrDefault yields Nothing when no row matches, so a missing year and a failed
            ' query both come back as Nothing.
            Dim dirf As Dirf = banco.Query(Of Dirf)("SELECT ANOBASE,CODRETENCAO, Natureza, CPFEMPRESA, NOMERESP FROM DIRF WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANOBASE = @ANOBASE",
                                                  New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma, Key .anoBase = anoBase}).FirstOrDefault
            Return dirf
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function GetLast() As Dirf
        Try
            ' Sorting by ANOBASE descending puts the latest base year first, so FirstOrDefault
            ' returns that year's row.
            Dim dirf As Dirf = banco.Query(Of Dirf)("SELECT ANOBASE,CODRETENCAO, Natureza, CPFEMPRESA, NOMERESP FROM DIRF WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA ORDER BY ANOBASE DESC",
                                                  New With {Key .empresa = [Shared].Empresa, Key .firma = [Shared].Firma}).FirstOrDefault
            Return dirf
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", vbInformation)
            Return Nothing
        End Try
    End Function

    Public Function Insert(dirf As Dirf) As Boolean
        Try
            ' The Dirf's properties supply CODRETENCAO, Natureza, CPFEMPRESA and NOMERESP, while
            ' ANOBASE is taken from [Shared].Ano rather than from the object.
            Dim parametros As New DynamicParameters(dirf)
            parametros.Add("EMPRESA", [Shared].Empresa)
            parametros.Add("FIRMA", [Shared].Firma)
            parametros.Add("ANO", [Shared].Ano)
            banco.Execute("INSERT INTO DIRF(CODEMP, CODFIRMA,ANOBASE,CODRETENCAO, Natureza, CPFEMPRESA, NOMERESP) Values(@EMPRESA, @FIRMA,@ANO,@CODRETENCAO, @Natureza, @CPFEMPRESA, @NOMERESP)", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Update(dirf As Dirf) As Boolean

        Try
            Dim parametros As New DynamicParameters(dirf)
            parametros.Add("EMPRESA", [Shared].Empresa)
            parametros.Add("FIRMA", [Shared].Firma)
            parametros.Add("ANO", [Shared].Ano)
            ' If no row exists for the current year nothing is changed, yet the method still
            ' returns True.
            banco.Execute("UPDATE DIRF SET CODRETENCAO = @CODRETENCAO, Natureza = @Natureza, CPFEMPRESA = @CPFEMPRESA, NOMERESP = @NOMERESP WHERE CODEMP = @EMPRESA AND CODFIRMA = @FIRMA AND ANOBASE = @ANO", parametros)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function VerificaDados() As Integer
        Try
            Dim qtd As Integer = banco.Query(Of Integer)("SELECT COUNT(*) FROM Dirf WHERE CODEMP = @EMPRESA and Codfirma = @FIRMA AND ANOBASE = @ANO",
                                                  New With {Key .EMPRESA = [Shared].Empresa, Key .FIRMA = [Shared].Firma, Key .ANO = [Shared].Ano}).SingleOrDefault
            Return qtd
        Catch ex As Exception
            MsgBox("Erro ao verificar os dados da Rais!", MsgBoxStyle.Critical)
            ' An error counts as one existing row, which is the same answer as when the row is
            ' present.
            Return 1
        End Try
    End Function

End Class

' Reads one employee's entries from AFTwI10 for the company, firm, year, month and movement held
' in [Shared]. It renames the raw columns to Lancamento13 property names. There are two query
' variants, so the item filter is added only when an item code is given. Any failure shows a
' message with the employee code and returns Nothing.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports Entidades
Imports Dapper

Public Class Lancamento13Business
    Inherits Connection

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Without codigoItem, every item of the employee in the current period is returned. With it,
    ''' only rows whose CODVENDES equals that code are kept; for example, codigoItem 15 keeps only
    ''' item 15's rows. An empty list means there are no entries, while Nothing means the query
    ''' failed.
    ''' </summary>
    Public Function List(codigoFuncionario As Integer, Optional codigoItem As Integer? = Nothing) As List(Of Lancamento13)
        Try

            Dim lista As List(Of Lancamento13)
            If codigoItem Is Nothing Then
                ' The aliases map chapa, codvendes, hvendes, valvendes and movto onto Funcionario,
                ' Item, Horas, Valor and Movimento, which Dapper fills by matching names.
                lista = banco.Query(Of Lancamento13)("SELECT chapa as Funcionario, codvendes as Item, hvendes as Horas, " &
                                                     "valvendes as Valor, movto as Movimento " &
                                                     "FROM AFTwI10 " &
                                                     "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes " &
                                                     "AND MOVTO = @Movimento AND CHAPA = @Funcionario",
                                                 New With {.Empresa = [Shared].Empresa,
                                                           .Firma = [Shared].Firma,
                                                           .Ano = [Shared].Ano,
                                                           .Mes = [Shared].Mes,
                                                           .Movimento = [Shared].Movimento,
                                                           .Funcionario = codigoFuncionario}).ToList()
            Else
                lista = banco.Query(Of Lancamento13)("SELECT chapa as Funcionario, codvendes as Item, hvendes as Horas, " &
                                                     "valvendes as Valor, movto as Movimento " &
                                                     "FROM AFTwI10 " &
                                                     "WHERE CODEMP = @Empresa AND CODFIRMA = @Firma AND ANO = @Ano AND MES = @Mes " &
                                                     "AND MOVTO = @Movimento AND CHAPA = @Funcionario AND CODVENDES = @Item",
                                                 New With {.Empresa = [Shared].Empresa,
                                                           .Firma = [Shared].Firma,
                                                           .Ano = [Shared].Ano,
                                                           .Mes = [Shared].Mes,
                                                           .Movimento = [Shared].Movimento,
                                                           .Funcionario = codigoFuncionario,
                                                           .Item = codigoItem}).ToList()
            End If
            Return lista
        Catch ex As Exception
            MsgBox("Erro ao carregar lançamento de 13º do funcionário: " & codigoFuncionario, MsgBoxStyle.Critical, "Get")
            Return Nothing
        End Try
    End Function

End Class

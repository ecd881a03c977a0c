' Reads, writes and clears TbBaseCalculoRescisorio rows for one employee code (Chapa) within the
' company, firm, year and month held in [Shared]. Every statement takes CodEmp, CodFirma, Ano and
' Mes from [Shared], so those must be set before any call. Errors are caught: Insert reports them
' as False, List as Nothing, and DeletaLogInformacoes returns no value either way.
Imports System.Data.SqlClient
Imports Dapper

Public Class BaseCalculoRescisorioBusiness
    Inherits Connection

    ''' <summary>
    ''' Counts the matching rows first and deletes only when there are any. The filter has no
    ''' Digito, so every digit's rows for this Chapa in the period are removed.
    ''' </summary>
    Function DeletaLogInformacoes(Codigo As Integer)
        Try
            Dim Itens As Integer
            Itens = banco.Query(Of Integer)("SELECT COUNT(*) FROM TbBaseCalculoRescisorio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = " & Codigo & "").SingleOrDefault
            If Itens > 0 Then
                banco.Execute("DELETE FROM TbBaseCalculoRescisorio WHERE CODEMP = " & [Shared].Empresa & " AND CODFIRMA = " & [Shared].Firma & " AND ANO = " & [Shared].Ano & " AND MES = " & [Shared].Mes & " AND CHAPA = " & Codigo & "")
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns an empty list when nothing matches but Nothing on error, so callers must handle
    ''' both. DescricaoItem joins code and text, e.g. CodVendes 12 and "Salario" give "12 -
    ''' Salario".
    ''' </summary>
    Function List(ByVal Codigo As Integer, Digito As Integer) As List(Of BaseCalculoRescisorio)
        Try
            Dim result As List(Of BaseCalculoRescisorio) = banco.Query(Of BaseCalculoRescisorio)("SELECT TipoBase, Competencia, CodVendes, CONVERT (VARCHAR(10), CodVendes) + ' - ' + Descricao AS DescricaoItem, Hvendes, Valvendes FROM TbBaseCalculoRescisorio " &
                                   "WHERE CodEmp = " & [Shared].Empresa & " AND CodFirma = " & [Shared].Firma & " AND Ano = " & [Shared].Ano & " AND Mes = " & [Shared].Mes & " AND Chapa = " & Codigo & " AND Digito = " & Digito & " ORDER BY NomeBase").ToList
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Text fields are bound as parameters and a null becomes "", so those columns receive empty
    ''' strings rather than NULL. Numeric keys and CodVendes are concatenated into the SQL.
    ''' </summary>
    Function Insert(codigo As Integer, digito As Integer, NomeBase As String, TipoBase As String, Competencia As String, CodVendes As Integer, Descricao As String,
                    HVendes As String, Valvendes As String) As Boolean
        Try
            banco.Execute("INSERT INTO TbBaseCalculoRescisorio ( CodEmp, CodFirma, Ano, Mes, Chapa, Digito, NomeBase, TipoBase, Competencia, CodVendes, Descricao, HVendes, Valvendes ) " &
                          "VALUES ( " & [Shared].Empresa & ", " & [Shared].Firma & ", " & [Shared].Ano & ", " & [Shared].Mes & ", " & codigo & ", " & digito & ", @NomeBase, @TipoBase, @Competencia, " & CodVendes & ", @Descricao, @HVendes, @Valvendes )",
                          New With {.NomeBase = If(NomeBase, ""), .TipoBase = If(TipoBase, ""), .Competencia = If(Competencia, ""),
                                    .Descricao = If(Descricao, ""), .HVendes = If(HVendes, ""), .Valvendes = If(Valvendes, "")})
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

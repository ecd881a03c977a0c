' Reads fixed groups of Codigo/Descricao pairs from the Tabela28 table of the FolhaAuxiliar
' database through Dapper, using the banco connection inherited from Connection. Each ListN method
' selects one numbered code prefix ("01." for List1, "02." for List2 and so on) by an explicit IN
' list rather than a range or LIKE, so only the codes written in the SQL are returned. GetNome
' looks up one description by code through a bound parameter. Every method traps any exception,
' shows a message box and returns Nothing, so callers must test for Nothing before using the
' result.
Imports System.Windows.Forms
Imports Dapper

Public Class Tabela28Business
    Inherits Connection

    Public Function List1() As List(Of Tabela28)
        Try

            ' Dapper maps the Codigo and Descricao columns onto same-named Tabela28 properties,
            ' and ToList materializes all rows before returning. The 14 codes '01.001' to '01.014'
            ' are the whole filter, so a code added to the table later stays out until it is
            ' written here. Codes absent from the table are silently skipped, and with no ORDER BY
            ' the row order is whatever the server returns.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '01.001', '01.002', '01.003', '01.004', '01.005', '01.006', '01.007', '01.008', '01.009', '01.010', '01.011', '01.012', '01.013', '01.014' )").ToList
            Return query

        Catch ex As Exception

            ' The caller receives Nothing here instead of an empty list. An empty list is what a
            ' successful query with no matching rows returns, so the two outcomes can be told
            ' apart.
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List2() As List(Of Tabela28)
        Try

            ' Same pattern as List1, for the 103 consecutive codes '02.001' through '02.103'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '02.001', '02.002', '02.003', '02.004', '02.005', '02.006', '02.007', '02.008', '02.009', '02.010', '02.011', '02.012', '02.013', '02.014', '02.015', '02.016', '02.017', '02.018', '02.019', '02.020', '02.021', '02.022', '02.023', '02.024', '02.025', '02.026', '02.027', '02.028', '02.029', '02.030', '02.031', '02.032', '02.033', '02.034', '02.035', '02.036', '02.037', '02.038', '02.039', '02.040', '02.041', '02.042', '02.043', '02.044', '02.045', '02.046', '02.047', '02.048', '02.049', '02.050', '02.051', '02.052', '02.053', '02.054', '02.055', '02.056', '02.057', '02.058', '02.059', '02.060', '02.061', '02.062', '02.063', '02.064', '02.065', '02.066', '02.067', '02.068', '02.069', '02.070', '02.071', '02.072', '02.073', '02.074', '02.075', '02.076', '02.077', '02.078', '02.079', '02.080', '02.081', '02.082', '02.083', '02.084', '02.085', '02.086', '02.087', '02.088', '02.089', '02.090', '02.091', '02.092', '02.093', '02.094', '02.095', '02.096', '02.097', '02.098', '02.099', '02.100', '02.101', '02.102', '02.103')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function


    Public Function List3() As List(Of Tabela28)
        Try

            ' Eight codes, '03.001' to '03.008'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '03.001', '03.002', '03.003', '03.004', '03.005', '03.006', '03.007', '03.008')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List4() As List(Of Tabela28)
        Try

            ' Thirty-one codes, '04.001' to '04.031'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '04.001', '04.002', '04.003', '04.004', '04.005', '04.006', '04.007', '04.008', '04.009', '04.010', '04.011', '04.012', '04.013', '04.014', '04.015', '04.016', '04.017', '04.018', '04.019', '04.020', '04.021', '04.022', '04.023', '04.024', '04.025', '04.026', '04.027', '04.028', '04.029', '04.030', '04.031')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function


    Public Function List5() As List(Of Tabela28)
        Try

            ' Eleven codes, '05.001' to '05.011'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '05.001', '05.002', '05.003', '05.004', '05.005', '05.006', '05.007', '05.008', '05.009', '05.010', '05.011' )").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List6() As List(Of Tabela28)
        Try

            ' Nine codes, '06.001' to '06.009'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '06.001', '06.002', '06.003', '06.004', '06.005', '06.006', '06.007', '06.008', '06.009' )").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List7() As List(Of Tabela28)
        Try

            ' Seven codes, '07.001' to '07.007'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '07.001', '07.002', '07.003', '07.004', '07.005', '07.006', '07.007' )").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function


    Public Function List8() As List(Of Tabela28)
        Try

            ' A single code, '08.001', so the list holds only rows carrying that one code.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '08.001')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List9() As List(Of Tabela28)
        Try

            ' Eleven codes, '09.001' to '09.011'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '09.001', '09.002', '09.003', '09.004', '09.005', '09.006', '09.007', '09.008', '09.009', '09.010', '09.011' )").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List10() As List(Of Tabela28)
        Try


            ' Nine codes, '10.001' to '10.009'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ( '10.001', '10.002', '10.003', '10.004', '10.005', '10.006', '10.007', '10.008', '10.009' )").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List11() As List(Of Tabela28)
        Try

            ' Only '11.001' and '11.002'.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ('11.001', '11.002')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function


    Public Function List12() As List(Of Tabela28)
        Try

            ' Queries the same two codes as List11, so both methods return the same rows.
            Dim query As List(Of Tabela28) = banco.Query(Of Tabela28)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo IN ('11.001', '11.002')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object, and callers get either a String or
    ''' Nothing.
    ''' </summary>
    Public Function GetNome(ByVal codigo As String)
        Try

            ' The code is sent as the @Codigo parameter rather than concatenated into the SQL.
            ' FirstOrDefault yields Nothing when no row matches, and if several rows share the
            ' code, only the first one returned is used.
            Dim nome As String = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela28 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return nome

        Catch ex As Exception

            ' Nothing is returned here as well, so a missing code and a failed query look the same
            ' to the caller.
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing

        End Try
    End Function

End Class

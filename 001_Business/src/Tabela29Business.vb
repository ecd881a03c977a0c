Imports System.Windows.Forms
Imports Dapper

''' <summary>
''' Lookup lists over Tabela29, following the same pattern as Tabela28Business: fixed code lists,
''' and Nothing plus a message box on error.
''' </summary>
Public Class Tabela29Business
    Inherits Connection



    ''' <summary>
    ''' Returns the rows whose Codigo is one of the fixed codes written into the query. Dapper maps
    ''' the Codigo and Descricao columns onto Tabela29 by name, and ToList reads every row before
    ''' returning. A listed code with no stored row simply drops out, so the result may be shorter
    ''' than the list or empty. With no ORDER BY, the row order is whatever the server returns.
    ''' </summary>
    Public Function List1() As List(Of Tabela29)
        Try

            ' Groups do not follow the first two digits. 3201 and 3202 sit in List6, 3301 to 3304
            ' in List6, and 3305 to 3310 and 3417 in List7. Moving a code between groups means
            ' editing more than one list.
            Dim query As List(Of Tabela29) = banco.Query(Of Tabela29)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo IN ( '3203', '3204', '3205', '3206', '3207', '3208', '3209', '3210', '3211', '3212', '3213', '3214', '3215', '3299', '3401', '3402', '3403', '3404', '3405', '3406', '3407', '3408', '3409', '3410', '3411', '3412', '3413', '3414', '3415', '3416', '3501', '3502', '3503', '3504' )").ToList
            Return query

        Catch ex As Exception

            ' On any exception the user sees a modal box that blocks until it is closed, and then
            ' Nothing is returned. Callers must tell Nothing, a failed query, apart from an empty
            ' list, where no listed code is stored.
            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function


    ''' <summary>
    ''' Only two codes, 1006 and 1207, which fall numerically inside List4's 10xx and 12xx runs yet
    ''' are kept out of it.
    ''' </summary>
    Public Function List2() As List(Of Tabela29)
        Try

            Dim query As List(Of Tabela29) = banco.Query(Of Tabela29)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo IN ('1006', '1207')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function


    Public Function List3() As List(Of Tabela29)
        Try

            ' Codes are quoted with their leading zeros, as in '0101' and '0097', so they must
            ' match the stored text exactly as written.
            Dim query As List(Of Tabela29) = banco.Query(Of Tabela29)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo IN ('0101')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' The 17xx run is split here: 1701 and 1702 end this list, while 1703 to 1706 start List5.
    ''' </summary>
    Public Function List4() As List(Of Tabela29)
        Try

            Dim query As List(Of Tabela29) = banco.Query(Of Tabela29)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo IN ('0501', '0502', '0601', '0701', '0901', '0902', '0903', '0904', '1001', '1002', '1003', '1004', '1005', '1101', '1102', '1103', '1104', '1201', '1202', '1203', '1204', '1205', '1206', '1301', '1302', '1303', '1304', '1305', '1501', '1502', '1503', '1701', '1702')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function


    ''' <summary>
    ''' Ends at 2008, and 2009 opens List6, so the 20xx run spans two lists.
    ''' </summary>
    Public Function List5() As List(Of Tabela29)
        Try

            Dim query As List(Of Tabela29) = banco.Query(Of Tabela29)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo IN ('1703', '1704', '1705', '1706', '1801', '1802', '1803', '1804', '1805', '1806', '1807', '1808', '1809', '1810', '1811', '1812', '1813', '1814', '1901', '1902', '1903', '1904', '1905', '1906', '1907', '1908', '2001', '2002', '2003', '2004', '2005', '2006', '2007', '2008')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function List6() As List(Of Tabela29)
        Try

            Dim query As List(Of Tabela29) = banco.Query(Of Tabela29)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo IN ('2009', '2201', '2202', '2203', '2204', '2205', '2206', '2207', '2208', '2209', '2210', '2211', '2301', '2302', '2303', '2501', '2601', '2901', '2902', '2903', '3001', '3002', '3003', '3004', '3005', '3101', '3102', '3103', '3104', '3105', '3106', '3107', '3108', '3109', '3201', '3202', '3301', '3302', '3303', '3304')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' 0097, 0098 and 0099 come last here even though they are the lowest codes, so they appear in
    ''' neither List3 nor List4.
    ''' </summary>
    Public Function List7() As List(Of Tabela29)
        Try

            Dim query As List(Of Tabela29) = banco.Query(Of Tabela29)("SELECT Codigo, Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo IN ('3305', '3306', '3307', '3308', '3309', '3310', '3417', '3601', '3602', '3603', '3604', '3605', '0097', '0098', '0099')").ToList
            Return query

        Catch ex As Exception

            MsgBox("Erro ao Listar o registro!", MsgBoxStyle.Information)
            Return Nothing

        End Try
    End Function

    Public Function GetNome(ByVal codigo As String)
        Try

            ' As in Tabela28Business, an unmatched code and a failed query both return Nothing.
            Dim nome As String = banco.Query(Of String)("SELECT Descricao FROM [FolhaAuxiliar].[dbo].Tabela29 WHERE Codigo = @Codigo", New With {.Codigo = codigo}).FirstOrDefault
            Return nome

        Catch ex As Exception

            ' Unlike the List methods, this failure shows the Critical icon rather than
            ' Information.
            MsgBox("Erro ao carregar Descrição!", MsgBoxStyle.Critical)
            Return Nothing

        End Try
    End Function

End Class

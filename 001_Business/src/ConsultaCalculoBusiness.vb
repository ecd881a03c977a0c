' Lists the employees that have rows for a given year and month in one of three tables, and lets a
' screen step through them one record at a time. The type code M, D or REC picks AFPAI12, AFPAI16
' or AFPAI20. That table is joined to AFPAI09 on CODEMP, CODFIRMA and CHAPA and filtered by the
' company, firm and movement held in [Shared]. ListTipoCalc returns the whole list. The other
' methods each return one record: the first or last one, or the neighbour of a key the caller
' passes back in, ordered by CHAPA or, in the Alfabetica variants, by NOME. The single-record
' methods return Nothing when no row matches, and every method returns Nothing after a failure.
Imports MySql.Data.MySqlClient
Imports Dapper


''' <summary>
''' Every query runs on banco, which comes from Connection, through Dapper's Query extension. Query
''' maps the CODIGO and NOME columns onto the result type's properties of the same name.
''' </summary>
Public Class ConsultaCalculoBusiness
    Inherits Connection

    ''' <summary>
    ''' Returns one entry per employee, ordered by CHAPA, for the table chosen by TipoCalc. Ano and
    ''' Mes arrive here as strings, unlike the Integer parameters of the navigation methods, and are
    ''' bound as parameters exactly as given.
    ''' </summary>
    Public Function ListTipoCalculo(ByVal Ano As String, ByVal Mes As String, ByVal TipoCalc As String) As List(Of Funcionario)
        Try

            ' Only the three exact codes M, D and REC assign a query to val; any other code leaves
            ' it unassigned.
            Dim val As String

            ' M reads AFPAI12. DISTINCT keeps one row per CHAPA and NOME even when AFPAI12 holds
            ' several rows for that employee in the month; without it the list would repeat
            ' employees.
            If TipoCalc = "M" Then
                val = "SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME " &
                    "FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND " &
                              "A12.ANO = @Ano AND A12.MES = @Mes AND A12.MOVTO = @Movimento ORDER BY A9.CHAPA"
            End If
            ' D uses AFPAI16 with the same join, filter and ordering as the M query.
            If TipoCalc = "D" Then
                val = "SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND " &
                              "A16.ANO = @Ano AND A16.MES = @Mes AND A16.MOVTO = @Movimento ORDER BY A9.CHAPA"
            End If
            ' REC uses AFPAI20, again with the same shape. The three tests are separate Ifs, and
            ' since the codes differ, at most one of them assigns val.
            If TipoCalc = "REC" Then
                val = "SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.CODEMP = @Empresa AND A9.CODFIRMA = @Firma AND " &
                              "A20.ANO = @Ano AND A20.MES = @Mes AND A20.MOVTO = @Movimento ORDER BY A9.CHAPA"
            End If


            ' Each property name in the anonymous object must match an @ placeholder in the SQL.
            ' Empresa, Firma and Movimento are read from [Shared] at call time, so the result
            ' follows whatever those hold when the method runs. A month with no matching rows
            ' gives an empty list, not Nothing.
            Dim funcionario As List(Of Funcionario) = banco.Query(Of Funcionario)(val, New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).ToList()
            Return funcionario

        Catch ex As Exception
            ' As in the browse methods, a failure here shows a message. The caller then gets
            ' Nothing and must check for it before using the list.
            MsgBox("Erro ao carregar lista de funcionários!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the employee with the highest CHAPA for the type code, year, month and shared
    ''' company, firm and movement. Only CODIGO is selected, so the result carries no name. Example:
    ''' with CHAPA values 10, 20 and 30, the descending order puts 30 first, and FirstOrDefault
    ''' returns it.
    ''' </summary>
    Public Function Getlast(ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            ' vls starts as Nothing, and no branch assigns it for a code other than M, D or REC.
            ' An unknown code therefore returns Nothing without any query being run.
            Dim vls As Object
            If TipoCalc = "M" Then
                ' FirstOrDefault gives Nothing when no employee matches, for example a month with
                ' no AFPAI12 rows for the shared movement.
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                ' D branch: same query against AFPAI16.
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                ' REC branch: same query against AFPAI20.
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            End If
            Return vls
        Catch ex As Exception
            ' To the caller, Nothing after an error looks the same as Nothing for an empty set;
            ' only this message box tells the two apart.
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Uses the same filter as Getlast but sorts by NOME descending, so it returns the employee
    ''' whose name sorts last. NOME is selected as well, and that value is the key
    ''' GetPreviousAlfabetica expects next.
    ''' </summary>
    Public Function GetlastAlfabetica(ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            ' An unrecognised TipoCalc again leaves this Nothing.
            Dim vls As Object
            If TipoCalc = "M" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento ORDER BY A9.NOME DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento ORDER BY A9.NOME DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento ORDER BY A9.NOME DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            End If
            Return vls
        Catch ex As Exception
            MsgBox("Erro ao carregar último registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Getlast: the ascending CHAPA order makes FirstOrDefault return the lowest CHAPA, for
    ''' example 10 from 10, 20 and 30. As in Getlast, only CODIGO is filled.
    ''' </summary>
    Public Function GetFirst(ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            Dim vls As Object
            If TipoCalc = "M" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO  FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            End If
            Return vls
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the employee whose NOME sorts first, with both CHAPA and NOME filled. The NOME can
    ''' then be handed to GetNextAlfabetica.
    ''' </summary>
    Public Function GetFirstAlfabetica(ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            Dim vls As Object
            If TipoCalc = "M" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento ORDER BY A9.NOME ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento ORDER BY A9.NOME ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento ORDER BY A9.NOME ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento}).FirstOrDefault()
            End If
            Return vls
        Catch ex As Exception
            MsgBox("Erro ao carregar Primeiro registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the neighbour below codigo. It keeps rows whose CHAPA is strictly less than codigo,
    ''' sorts them descending and takes the first. Example: with 10, 20 and 30 and codigo 20, only
    ''' 10 passes the filter and is returned. With codigo 10 nothing passes, and Nothing marks the
    ''' start of the list. codigo need not exist in the set, because the comparison works on any
    ''' value.
    ''' </summary>
    Public Function GetPrevious(
                        ByVal codigo As String,
                        ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            Dim vls As Object
            If TipoCalc = "M" Then
                ' codigo is added to the parameter object only in the previous and next queries,
                ' to feed the @codigo placeholder.
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO  FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento AND A9.CHAPA < @codigo ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento AND A9.CHAPA < @codigo ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento AND A9.CHAPA < @codigo ORDER BY A9.CHAPA DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            End If
            ' Nothing here means either no smaller CHAPA or an unrecognised TipoCalc.
            Return vls
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Despite its name, codigo is compared with A9.NOME here, so the caller must pass the current
    ''' employee's name, not its CHAPA. Example: with ANA, BRUNO and CARLA, codigo BRUNO gives ANA.
    ''' Because the test is strict, another employee with exactly the same NOME is skipped, in this
    ''' direction and in GetNextAlfabetica.
    ''' </summary>
    Public Function GetPreviousAlfabetica(
                        ByVal codigo As String,
                        ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            Dim vls As Object
            If TipoCalc = "M" Then
                ' Names below codigo are sorted descending, so the first row is the nearest
                ' smaller name in the database's own ordering of NOME.
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento AND A9.NOME < @codigo ORDER BY A9.NOME DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento AND A9.NOME < @codigo ORDER BY A9.NOME DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento AND A9.NOME < @codigo ORDER BY A9.NOME DESC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            End If
            Return vls
        Catch ex As Exception
            MsgBox("Erro ao carregar o registro Anterior!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Ascending order with CHAPA greater than codigo yields the smallest CHAPA above codigo. From
    ''' 10, 20 and 30, codigo 20 gives 30, while codigo 30 gives Nothing, the end of the list.
    ''' Repeated calls that pass back the returned CODIGO walk the set in CHAPA order.
    ''' </summary>
    Public Function GetNext(
                        ByVal codigo As String,
                        ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            Dim vls As Object
            If TipoCalc = "M" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO  FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento AND A9.CHAPA > @codigo ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento AND A9.CHAPA > @codigo ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                ' REC branch against AFPAI20, with the same strict comparison.
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento AND A9.CHAPA > @codigo ORDER BY A9.CHAPA ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            End If
            Return vls
        Catch ex As Exception
            MsgBox("Erro ao carregar o Próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes a name in codigo and returns the employee whose NOME sorts right after it. With ANA,
    ''' BRUNO and CARLA, codigo BRUNO gives CARLA, and CARLA gives Nothing. The returned NOME is the
    ''' key for the following call.
    ''' </summary>
    Public Function GetNextAlfabetica(
                        ByVal codigo As String,
                        ByVal TipoCalc As String, ByVal Ano As Integer, Mes As Integer) As ConsultaCalculo
        Try
            Dim vls As Object
            If TipoCalc = "M" Then
                ' Only this filter and ordering on NOME differ from GetNext; the join and the
                ' other conditions are identical.
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI12 A12 ON A12.CODEMP = A9.CODEMP AND A12.CODFIRMA = A9.CODFIRMA AND A12.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A12.ANO = @Ano AND A12.MES = @Mes AND movto = @Movimento AND A9.NOME > @codigo ORDER BY A9.NOME ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "D" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI16 A16 ON A16.CODEMP = A9.CODEMP AND A16.CODFIRMA = A9.CODFIRMA AND A16.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A16.ANO = @Ano AND A16.MES = @Mes AND movto = @Movimento AND A9.NOME > @codigo ORDER BY A9.NOME ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            ElseIf TipoCalc = "REC" Then
                vls = banco.Query(Of ConsultaCalculo)("SELECT DISTINCT A9.CHAPA AS CODIGO, A9.NOME FROM AFPAI09 A9 INNER JOIN AFPAI20 A20 ON A20.CODEMP = A9.CODEMP AND A20.CODFIRMA = A9.CODFIRMA AND A20.CHAPA = A9.CHAPA WHERE A9.codemp = @Empresa AND A9.codfirma = @Firma AND A20.ANO = @Ano AND A20.MES = @Mes AND movto = @Movimento AND A9.NOME > @codigo ORDER BY A9.NOME ASC", New With {.Empresa = [Shared].Empresa, .Firma = [Shared].Firma, .Ano = Ano, .Mes = Mes, .Movimento = [Shared].Movimento, .codigo = codigo}).FirstOrDefault()
            End If

            Return vls
        Catch ex As Exception
            ' GetNext shows the same message, so a failure reads the same whichever ordering the
            ' screen uses.
            MsgBox("Erro ao carregar o Próximo registro!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Class

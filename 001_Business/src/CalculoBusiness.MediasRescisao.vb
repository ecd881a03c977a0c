' Looks up payroll data for terminations and averages, with one Dapper query per method against
' the shared connection in banco. Each method builds its SQL from the class's Empresa and Firma,
' and many also use Ano, Mes or Movimento. The employee number passed as codigo is matched to
' CHAPA. Period filters compare a year-month text key built in SQL, so callers must pass bounds in
' the same format. Except where noted, an error is caught and the method returns Nothing, so
' callers must check for Nothing before reading fields.
Imports Dapper
Imports MySql.Data.MySqlClient
Partial Public Class CalculoBusiness
    Inherits Connection

#Region "Rescisão"

    ''' <summary>
    ''' Gets AreaAtuacao from the AFPAI35 row whose section matches the employee's section in
    ''' AFPAI07, for the current Ano and Mes. When several rows match, the first one returned is
    ''' used.
    ''' </summary>
    Public Function Lei191de2022(codigo As Integer) As Integer
        Try
            Dim f As Integer = banco.Query(Of Integer)(
                                        "SELECT a35.AreaAtuacao " & _
                                        "FROM AFPAI35 a35 " & _
                                        "LEFT JOIN AFPAI07 a7 ON a7.CODEMP = a35.CODEMP AND a7.CODFIRMA = a35.CODFIRMA AND a7.ANO = a35.ANO AND a7.MES = a35.MES AND a7.SECAO = a35.SECAO " & _
                                        "WHERE a35.CODEMP = " & Empresa & " AND a35.CODFIRMA = " & Firma & " AND a35.ANO = " & Ano & " AND a35.MES = " & Mes & " AND a7.CHAPA = " & codigo & ""
                                        ).FirstOrDefault

            Return f

        Catch ex As Exception
            ' Nothing in an Integer function becomes 0, so a failed query and a missing row both
            ' give 0 to the caller.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A missing row gives False. A database error is passed on to the caller.
    ''' </summary>
    Public Function Lei191de2022F(codigo As Integer) As Boolean
        ' Filters only by Empresa, Firma and the employee number, not by Ano or Mes, so one
        ' TempoServicoCovid row per employee is assumed.
        Try
            Dim f As Boolean = banco.Query(Of Boolean)(
                                        "SELECT Lei191 FROM TempoServicoCovid " & _
                                        "WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & ""
                                        ).FirstOrDefault

            Return f

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Only DTDEMISSAO is selected, so in the returned Pensionista only the matching property is
    ''' filled and the rest keep their defaults. When the employee has no AFPAI07 row for the
    ''' current Ano and Mes, the result is Nothing.
    ''' </summary>
    Public Function EncerrarPensao(codigo As Integer) As Pensionista
        Try
            Dim data_emissao As Pensionista = banco.Query(Of Pensionista)(
                "Select DTDEMISSAO From AFPAI07" &
                " Where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND Ano = " & Ano & " and Mes = " & Mes &
                " and Chapa = " & codigo & "").FirstOrDefault

            Return data_emissao

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns each distinct CODVENDES below 500 that the employee has ever had in AFPAI12, across
    ''' all periods, mapped to Item.Codigo. When nothing matches, the list is empty, not Nothing.
    ''' </summary>
    Public Function VerificaItemVencimento(ByVal codigo As Integer) As List(Of Item)
        Try
            Dim ListaItens As List(Of Item) = banco.Query(Of Item)(
                "SELECT DISTINCT CODVENDES AS Codigo" &
                    " FROM AFPAI12 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CODVENDES < 500 AND CHAPA = " & codigo & "").ToList


            Return ListaItens
        Catch ex As Exception
            ' A dialog is shown before returning Nothing, so this method stops for the user when
            ' it fails, unlike most methods here.
            MsgBox("Erro ao verificar Item de Vencimentos!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a key per row from ANO and MES, with MES padded to two digits, so ANO 2023 and MES 7
    ''' give "202307". The key is compared as text with the inclusive bounds AnoIni and AnoFim,
    ''' which must use the same six-digit form. Results are ordered by code.
    ''' </summary>
    Public Function VerificaItemFeriasVencidas(ByVal codigo As Integer, ByVal AnoIni As String, ByVal AnoFim As String) As List(Of Item)
        Try
            Dim ListaItens As List(Of Item) = banco.Query(Of Item)(
                "SELECT DISTINCT CODVENDES AS Codigo" &
                    " FROM AFPAI12 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " AND ( RTRIM(ANO) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) >= @AnoIni AND ( RTRIM(ANO) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) <= @AnoFim AND CODVENDES < 500" &
                    " ORDER BY CODVENDES", New With {.AnoIni = AnoIni, .AnoFim = AnoFim}).ToList

            Return ListaItens
        Catch ex As Exception
            MsgBox("Erro ao verificar Item de Vencimentos!", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Reads from afpai12_calcular, not AFPAI12, for the current Ano and Mes. It returns the first
    ''' row for the given code, or Nothing when there is none.
    ''' </summary>
    Public Function VerificaUltimaCompetencia12_calcular(ByVal codigo As Integer, ByVal codvendes As String) As Calculo
        Try
            Dim Comp_valor As Calculo = banco.Query(Of Calculo)(
                "SELECT ANO, MES, VALVENDES AS Valor FROM afpai12_calcular WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & " AND CODVENDES = @codvendes", New With {.codvendes = codvendes}).FirstOrDefault
            Return Comp_valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Orders by ANO and MES descending and takes the first row, which gives the latest period
    ''' strictly before comp. For example, with comp "202307" and rows for 202306 and 202307, it
    ''' returns 202306.
    ''' </summary>
    Public Function VerificaUltimaCompetencia12(ByVal codigo As Integer, ByVal Item As Integer, ByVal comp As String) As Calculo
        Try
            Dim Comp_valor As Calculo = banco.Query(Of Calculo)(
                "SELECT MES, ANO FROM AFPAI12 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ( RTRIM(ANO) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) < @comp AND CHAPA = " & codigo & " AND CODVENDES = " & Item & " ORDER BY ANO DESC, MES DESC", New With {.comp = comp}).FirstOrDefault
            Return Comp_valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums VALVENDES for one code over the inclusive range. The integer bounds are placed in the
    ''' SQL unquoted, so 202301 to 202312 covers January through December 2023. An aggregate always
    ''' returns one row, so an empty range still gives a Calculo object and not Nothing.
    ''' </summary>
    Public Function VerificaRescisaoFeriasVencidas12(ByVal codigo As Integer, ByVal Item As Integer, ByVal AnoIni As Integer, ByVal AnoFim As Integer) As Calculo
        Try
            Dim Valor As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM(VALVENDES) AS Valor FROM AFPAI12 WHERE CODEMP = " & Empresa & " and codfirma = " & Firma & " and ( RTRIM(ano) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) >= " & AnoIni & " and (RTRIM(ano) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) <= " & AnoFim & " and chapa = " & codigo & " and codvendes = " & Item & "").FirstOrDefault
            Return Valor
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Ano and Mes parameters hide the class members of the same name, so this query uses the
    ''' period the caller passes, not the current one.
    ''' </summary>
    Public Function VerificaUltCompet12(Codigo As Integer, Ano As Integer, Mes As Integer, item As Integer) As Calculo
        Try
            Dim Valor As Calculo = banco.Query(Of Calculo)(
                "SELECT VALVENDES AS VALOR" &
                " FROM AFPAI12 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano & " AND MES = " & Mes &
                " AND CHAPA = " & Codigo & " AND CODVENDES = " & item & ""
                ).FirstOrDefault
            Return Valor
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums the code's values from AnoMes onward with no upper bound. Here the key is built with
    ''' CAST, but it has the same "YYYYMM" form, for example "202307".
    ''' </summary>
    Public Function VerificaValorMedio(ByVal codigo As Integer, ByVal Item As Integer, ByVal AnoMes As String) As Calculo
        Try
            Dim Valor As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM(VALVENDES) AS Valor FROM AFPAI12 WHERE CODEMP = " & Empresa & " and codfirma = " & Firma & " and CAST(ANO AS VARCHAR) + replicate('0', 2 - LEN(CAST(MES AS VARCHAR))) + CAST(MES AS VARCHAR) >= @AnoMes and chapa = " & codigo & " and codvendes = " & Item & "",
                New With {.AnoMes = AnoMes}).FirstOrDefault
            Return Valor
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The key here has a slash, such as "2023/07", so AnoMes must be passed in that form. A plain
    ''' "202307" would compare differently as text.
    ''' </summary>
    Public Function VerificaValorMedioFerias(ByVal codigo As Integer, ByVal Item As Integer, ByVal AnoMes As String) As Calculo
        Try
            Dim Valor As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (VALVENDES) AS Valor FROM AFPAI12" &
                " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                " AND CAST (ANO AS VARCHAR) + '/' + replicate( '0', 2 - LEN(CAST(MES AS VARCHAR))) + CAST (MES AS VARCHAR) >= @AnoMes" &
                " AND CHAPA = " & codigo & " AND CODVENDES = " & Item & "",
                New With {.AnoMes = AnoMes}).FirstOrDefault
            Return Valor
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same period rule as VerificaValorMedio, but returns the largest single VALVENDES from AnoMes
    ''' onward instead of the sum.
    ''' </summary>
    Public Function VerificaMaiorValor(ByVal codigo As Integer, ByVal Item As Integer, ByVal AnoMes As String) As Calculo
        Try
            Dim Valor As Calculo = banco.Query(Of Calculo)(
                "SELECT MAX(VALVENDES) AS Valor FROM AFPAI12 WHERE CODEMP = " & Empresa & " and codfirma = " & Firma & " and CAST(ANO AS VARCHAR) + replicate('0', 2 - LEN(CAST(MES AS VARCHAR))) + CAST(MES AS VARCHAR) >= @AnoMes and chapa = " & codigo & " and codvendes = " & Item & "",
                New With {.AnoMes = AnoMes}).FirstOrDefault
            Return Valor
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the maximum over the inclusive range, using the same integer "YYYYMM" bounds as
    ''' VerificaRescisaoFeriasVencidas12.
    ''' </summary>
    Public Function VerificaMaiorValor12(ByVal codigo As Integer, ByVal Item As Integer, ByVal AnoIni As Integer, ByVal AnoFim As Integer) As Calculo
        Try
            Dim MaiorValor As Calculo = banco.Query(Of Calculo)(
                "SELECT MAX(VALVENDES) AS Valor FROM AFPAI12 WHERE CODEMP = " & Empresa & " and codfirma = " & Firma & " and (RTRIM(ano) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) >= " & AnoIni & " and (RTRIM(ano) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) <= " & AnoFim & " and chapa = " & codigo & " and codvendes = " & Item & ""
                ).FirstOrDefault
            Return MaiorValor
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums HVENDES into Horas for one code in the current Movimento across the whole of the
    ''' current Ano, with no month limit.
    ''' </summary>
    Public Function VerificaMediaHoras12Resc13(ByVal codigo As Integer, ByVal Item As Integer) As Calculo
        Try
            Dim Hora As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (HVENDES) AS Horas FROM AFPAI12" &
                    " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " " &
                    " AND CODVENDES = '" & Item & "' AND MOVTO = " & Movimento & " AND ANO = " & Ano & ""
                ).FirstOrDefault
            Return Hora
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as VerificaMediaHoras12Resc13, but counts only months up to the current Mes. With Mes
    ''' 5, January through May are summed.
    ''' </summary>
    Public Function VerificaMediaHoras12(ByVal codigo As Integer, ByVal Item As Integer) As Calculo
        Try
            Dim Hora As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (HVENDES) AS Horas FROM AFPAI12" &
                    " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " " &
                    " AND CODVENDES = '" & Item & "' AND MOVTO = " & Movimento & " AND ANO = " & Ano & " AND MES <= " & Mes & ""
                ).FirstOrDefault
            Return Hora
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums hours for one given month of the current Ano. Unlike the methods above, it does not
    ''' filter by Movimento.
    ''' </summary>
    Public Function VerificaMediaHoras12Rescisao(ByVal codigo As Integer, ByVal Item As Integer, ByVal mes As Integer) As Calculo
        Try
            Dim Hora As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (HVENDES) AS Horas FROM AFPAI12" &
                " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Ano &
                " AND MES = " & mes & " AND CODVENDES = " & Item & " AND CHAPA = " & codigo & ""
                ).FirstOrDefault
            Return Hora
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums hours in the current Movimento between the text keys C1 and C2, both inclusive and in
    ''' "YYYYMM" form.
    ''' </summary>
    Public Function VerificaMediaHor12(ByVal codigo As Integer, ByVal Item As Integer, ByVal C1 As String, ByVal C2 As String) As Calculo
        Try
            Dim Hora As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (HVENDES) AS Horas FROM AFPAI12" &
                " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " " &
                " AND CODVENDES = '" & Item & "' AND MOVTO = " & Movimento & " AND ( RTRIM(ANO) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) >= @C1 AND ( RTRIM(ANO) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) <= @C2",
                New With {.C1 = C1, .C2 = C2}).FirstOrDefault
            Return Hora
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same query as VerificaMediaHor12, with the bounds named my_ai and my_af. Both must be
    ''' "YYYYMM" text keys.
    ''' </summary>
    Public Function VerificaMediaHoras12Ferias(codigo As Integer, Item As Integer, my_ai As String, my_af As String) As Calculo
        Try
            Dim Hora As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (HVENDES) AS Horas FROM AFPAI12" &
                " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " " &
                " AND CODVENDES = '" & Item & "' AND MOVTO = " & Movimento & " AND ( RTRIM(ANO) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) >= @my_ai AND ( RTRIM(ANO) + REPLICATE('0', 2 - LEN(MES)) + RTrim(MES)) <= @my_af",
                New With {.my_ai = my_ai, .my_af = my_af}).FirstOrDefault
            Return Hora
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads from AFPAI20 instead of AFPAI12 and sums hours for the whole current Ano in the
    ''' current Movimento.
    ''' </summary>
    Public Function VerificaMediaHor20(ByVal codigo As Integer, ByVal Item As Integer) As Calculo
        Try
            Dim Hora As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (HVENDES) AS Horas FROM AFPAI20" &
                " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = " & codigo & " " &
                " AND CODVENDES = '" & Item & "' AND MOVTO = " & Movimento & " AND ANO = " & Ano & ""
                ).FirstOrDefault
            Return Hora
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Year and Month are taken from the comp date, so any day in a month selects that whole month.
    ''' It sums every code below 500 for that month.
    ''' </summary>
    Public Function VerificaCalculoAnt12(ByVal codigo As Integer, ByVal comp As Date) As Calculo
        Try
            Dim Valor As Calculo = banco.Query(Of Calculo)(
                "SELECT SUM (VALVENDES) AS Valor FROM AFPAI12 WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND ANO = " & Year(comp) & " AND MES = " & Month(comp) & " AND CODVENDES < 500 AND CHAPA = " & codigo & "").FirstOrDefault
            Return Valor
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads AFPAI20 rows with CodTab '99' and code 97 or 99 for the current Ano and Mes. When both
    ''' codes are present, only the first row returned is used.
    ''' </summary>
    Public Function VerificaResFerPropProfEventual(ByVal codigo As Integer) As Calculo
        Try
            Dim Itens As Calculo = banco.Query(Of Calculo)(
                "SELECT CodVenDes AS Item, VALVENDES AS Valor, HVENDES AS Horas" &
                " FROM AFPAI20" &
                " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                " AND CodTab = '99' AND (CODVENDES = 97 OR CODVENDES = 99) AND ANO = " & Ano & " AND MES = " & Mes & " AND CHAPA = " & codigo & ""
            ).FirstOrDefault
            Return Itens
        Catch
            Return Nothing
        End Try
    End Function

#End Region

End Class

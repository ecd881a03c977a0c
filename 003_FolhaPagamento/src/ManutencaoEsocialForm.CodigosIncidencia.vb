Imports Business
Partial Public Class ManutencaoEsocialForm
    Inherits System.Windows.Forms.Form

#Region "CODINCIRRF"

    ''' <summary>
    ''' Returns the income-tax incidence code for one pay item, period and calculation type. It
    ''' returns an empty string when no rule matches and Nothing when anything throws.
    ''' </summary>
    Function ItemESocial_codIncIRRF(ByVal CODVENDES As Long, tipocalculo As String, ByVal Ano As Integer, ByVal Mes As Integer) As String
        ' The item is looked up once, then one If/ElseIf chain picks the code. The first matching
        ' nature (NatRubr) or table (CODTAB) test wins, and only items that match none of them
        ' reach the final Else, where the calculation type and the forced nature decide.
        Try
            ' Starting empty matters because several branches assign only for some calculation
            ' types or tables, and any case they skip returns this empty string.
            Dim codINCIRRF As String = ""

            Dim itemeSocial As Business.Item

            Dim bus As New Business.ItemBusiness

            ' The item is read for the given year and month on every call, with a new ItemBusiness
            ' each time. If the lookup returns Nothing, the next line throws and the Catch turns
            ' that into a Nothing result.
            itemeSocial = bus.ItemeSocialManutencao(CODVENDES, Ano, Mes)

            ' This overwrites whatever the lookup loaded: codes below 500 get 0 and the rest get
            ' 1. Only the final fallback reads this value.
            If itemeSocial.CODVENDES < 500 Then
                ' The split tests the loaded item's CODVENDES, not the parameter. For example,
                ' item 350 gets nature 0 and item 1011 gets nature 1.
                itemeSocial.Natureza = 0
            Else
                itemeSocial.Natureza = 1
            End If

            ' Or here does not short-circuit, so every comparison runs, which only reads fields.
            ' For example, nature 5001 with INCIRRF "S" returns "12", and any other flag value
            ' returns "09".
            If itemeSocial.NatRubr = 5001 Or itemeSocial.NatRubr = 6002 Then
                ' Both IIf arms are evaluated and an Object comes back. That is harmless here
                ' because both arms are constants.
                codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "12", "09")

            ElseIf itemeSocial.NatRubr = 1023 Then
                ' Bare numbers become their text through implicit conversion, so 75 returns "75".
                ' Codes with a leading zero must stay quoted, because 9 would become "9", not
                ' "09".
                codINCIRRF = 75

            ElseIf itemeSocial.NatRubr = 6006 Or itemeSocial.NatRubr = 6007 Or itemeSocial.NatRubr = 6102 Or
                   itemeSocial.NatRubr = 6103 Or itemeSocial.NatRubr = 6104 Or itemeSocial.NatRubr = 6105 Or
                   itemeSocial.NatRubr = 6107 Then

                ' Seven natures share this rule: a taxed item gets "11" and any other gets "74".
                codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "74")

            ElseIf (itemeSocial.NatRubr = 1601 Or itemeSocial.NatRubr = 1602 Or
                    itemeSocial.NatRubr = 1603 Or itemeSocial.NatRubr = 1604) Then

                ' Natures 1601, 1602, 1603 and 1604 all map to 73 without looking at the tax flag
                ' or the calculation type.
                codINCIRRF = 73

            ElseIf itemeSocial.NatRubr = 1650 Then

                codINCIRRF = 72

            ElseIf itemeSocial.NatRubr = 1409 Then

                codINCIRRF = 79

                'CANTINA
            ElseIf itemeSocial.NatRubr = 6106 Or
                 itemeSocial.CODTAB = 13 Or
                   itemeSocial.CODTAB = 86 Or CODVENDES = 2002 Then
                ' This check runs before the 9201/9205 and 9213 branches. A matching table or item
                ' code therefore always gets 31, whatever the calculation type.
                codINCIRRF = 31

            ElseIf itemeSocial.CODTAB = 16 Or itemeSocial.CODTAB = 21 Or
                   itemeSocial.CODTAB = 95 Then
                ' Like the table check above, this one comes before the 9201/9205 branch, so a
                ' 9201 item on table 16 returns 32 for every calculation type. CODTAB is compared
                ' with numbers here and with strings below, through implicit conversion.
                codINCIRRF = 32
            ElseIf itemeSocial.NatRubr = 9201 Or itemeSocial.NatRubr = 9205 Then

                ' Calculation types come in groups: 10, 11, 12; 20, 21, 22; 30, 31; 40; and 0. Any
                ' other type, or a table that is not listed within a group, leaves the code empty.
                ' For example, nature 9201 under type "11" on table 12 returns "".
                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then
                    ' Item 2001 gets 41 here whatever its table, because it is tested before the
                    ' other tables.
                    If itemeSocial.CODTAB = "11" Or CODVENDES = 2001 Then
                        codINCIRRF = 41
                    ElseIf itemeSocial.CODTAB = "15" Or itemeSocial.CODTAB = "23" Or itemeSocial.CODTAB = "93" Then
                        codINCIRRF = 42
                    ElseIf itemeSocial.CODTAB = "83" Then
                        codINCIRRF = 43
                    ElseIf itemeSocial.CODTAB = "14" Or itemeSocial.CODTAB = "84" Or itemeSocial.CODTAB = "90" Or itemeSocial.CODTAB = "91" Then
                        codINCIRRF = 41
                    ElseIf itemeSocial.CODTAB = "94" Or itemeSocial.CODTAB = "20" Then
                        codINCIRRF = 42
                    End If
                ElseIf tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22" Then
                    ' And binds tighter than Or, so this reads as 15 or 23 or 93 or (94 with item
                    ' 1011). The next test covers 94 with any other item, so table 94 gets 42 in
                    ' this group whatever the item.
                    If itemeSocial.CODTAB = "15" Or itemeSocial.CODTAB = "23" Or itemeSocial.CODTAB = "93" Or itemeSocial.CODTAB = "94" And itemeSocial.CODVENDES = 1011 Then
                        codINCIRRF = 42
                    ElseIf itemeSocial.CODTAB = "17" Or itemeSocial.CODTAB = "20" Or itemeSocial.CODTAB = "94" And itemeSocial.CODVENDES <> 1011 Then
                        codINCIRRF = 42
                    End If
                    ' Table 96 overrides any code set just above it.
                    If itemeSocial.CODTAB = "96" Then codINCIRRF = 12

                    ' This applies only for employer 28 in December, and only fills a code that is
                    ' still empty. Table 14 is tested after 11, so it wins for item 2001 on table
                    ' 14.
                    If [Shared].Empresa = 28 And Mes = 12 Then
                        If codINCIRRF = "" Then

                            If itemeSocial.CODTAB = "11" Or CODVENDES = 2001 Then
                                codINCIRRF = 42

                            End If
                            If itemeSocial.CODTAB = "14" Then
                                codINCIRRF = 47

                            End If
                        End If

                    End If
                ElseIf tipocalculo = "30" Or tipocalculo = "31" Then
                    ' Only 9201 is named in these tests, so a 9205 item goes straight to the Else.
                    ' For example, nature 9201 under type "31" on table 23 returns 42.
                    If itemeSocial.NatRubr = 9201 And itemeSocial.CODTAB = "14" Then
                        codINCIRRF = 41
                    ElseIf itemeSocial.NatRubr = 9201 And itemeSocial.CODTAB = "11" Then
                        codINCIRRF = 41
                    ElseIf itemeSocial.NatRubr = 9201 And itemeSocial.CODTAB = "20" Then
                        codINCIRRF = 42
                    ElseIf itemeSocial.NatRubr = 9201 And itemeSocial.CODTAB = "23" Then
                        codINCIRRF = 42
                    Else

                        ' Any other 9201 table, and every 9205 item, falls back to the tax flag.
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "12", "09")

                    End If

                ElseIf tipocalculo = "40" Then
                    ' Tables 83 and 84 both give 43 and table 85 gives 33. Any other table stays
                    ' empty.
                    If itemeSocial.CODTAB = "83" Then
                        codINCIRRF = 43
                    ElseIf itemeSocial.CODTAB = "84" Then
                        codINCIRRF = 43
                    ElseIf itemeSocial.CODTAB = "85" Then
                        codINCIRRF = 33
                    End If
                ElseIf tipocalculo = "0" Then
                    ' Type "0" gives 41 for every table and item.
                    codINCIRRF = 41
                End If

            ElseIf itemeSocial.NatRubr = 9213 Then

                ' For nature 9213 the code depends only on the calculation type: 51 for 10 to 12
                ' and for 30 and 31, 52 for 20 to 22, 53 for 40, and empty for type 0 or any other
                ' type.
                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then
                    codINCIRRF = 51
                ElseIf tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22" Then
                    codINCIRRF = 52
                ElseIf tipocalculo = "30" Then
                    codINCIRRF = 51
                ElseIf tipocalculo = "31" Then
                    codINCIRRF = 51
                ElseIf tipocalculo = "40" Then
                    codINCIRRF = 53
                End If
            ElseIf itemeSocial.NatRubr = 6004 Or itemeSocial.NatRubr = 6129 Then
                'SENAC

                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then
                    ' This nature pair is resolved only for types 10 to 12, 30 and 31. Types 20 to
                    ' 22, 40 and 0 return the empty string.
                    codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")

                ElseIf tipocalculo = "30" Then
                    codINCIRRF = 74
                ElseIf tipocalculo = "31" Then
                    codINCIRRF = 74
                End If

            ElseIf itemeSocial.NatRubr = 9253 Then
                codINCIRRF = "09"
            ElseIf itemeSocial.NatRubr = 9938 And CODVENDES = 1015 And
                (tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11") Then
                ' These pairs need the nature, the item code and the type group to match together.
                ' When one fails, for example nature 9938 with item 1015 under type "20", no later
                ' test matches and the item falls to the final Else.
                codINCIRRF = "70"
            ElseIf itemeSocial.NatRubr = 9938 And CODVENDES = 1016 And
                (tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22") Then
                codINCIRRF = "71"
            ElseIf itemeSocial.NatRubr = 1099 And CODVENDES = 1017 And
                (tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11") Then
                codINCIRRF = "76"
            ElseIf itemeSocial.NatRubr = 1099 And CODVENDES = 1018 And
                (tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22") Then
                codINCIRRF = "77"
            ElseIf itemeSocial.NatRubr = 9989 And CODVENDES = 1019 And
                (tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11") Then
                codINCIRRF = "68"
            ElseIf itemeSocial.NatRubr = 9989 And CODVENDES = 1020 And
                (tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22") Then
                codINCIRRF = "68"
            Else
                ' Natureza is always 0 or 1 here because it was set at the top, so one arm of each
                ' pair runs. For types 10 to 12, both arms give the same result.
                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then
                    If itemeSocial.Natureza = "0" Then
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")

                    ElseIf itemeSocial.Natureza = "1" Then
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")
                    End If
                ElseIf tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22" Then
                    ' For example, item 350 under type "20" with flag "S" first gets "12" and then
                    ' "09". Item 600 with the same inputs has nature 1 and keeps "12". Under type
                    ' "21", item 350 keeps "12".
                    If itemeSocial.Natureza = "0" Then
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "12", "09")
                        ' Type 20 with nature 0 always gets "09", even when the tax flag is "S".
                        If tipocalculo = "20" Then
                            codINCIRRF = "09"
                        End If
                    ElseIf itemeSocial.Natureza = "1" Then
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "12", "09")

                    End If
                ElseIf tipocalculo = "30" Then
                    ' For example, nature 6001 with flag "S" gives "12" for item 120 but "11" for
                    ' item 700, because the nature 1 arm ignores NatRubr.
                    If itemeSocial.Natureza = "0" Then
                        ' Nature 6001 takes the "12" family here, and every other nature takes
                        ' "11".
                        If itemeSocial.NatRubr = 6001 Then
                            codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "12", "09")
                        Else
                            codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")
                        End If
                    ElseIf itemeSocial.Natureza = "1" Then
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")
                    End If
                ElseIf tipocalculo = "31" Then
                    ' Type 31 repeats the type 30 rules exactly.
                    If itemeSocial.Natureza = "0" Then
                        If itemeSocial.NatRubr = 6001 Then
                            codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "12", "09")
                        Else
                            codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")
                        End If
                    ElseIf itemeSocial.Natureza = "1" Then
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")
                    End If
                ElseIf tipocalculo = "40" Then
                    If itemeSocial.Natureza = "0" Then
                        ' Type 40 maps a taxed item to "13" for both natures.
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "13", "09")
                    ElseIf itemeSocial.Natureza = "1" Then
                        codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "13", "09")
                    End If
                ElseIf tipocalculo = "0" Then
                    ' Type "0" ignores the nature: it gives "11" when the item is taxed and "09"
                    ' otherwise.
                    codINCIRRF = IIf(itemeSocial.INCIRRF = "S", "11", "09")
                End If
            End If

            ' An unlisted tipocalculo, such as "50", leaves the code empty, so callers must handle
            ' both "" and Nothing.
            Return codINCIRRF
        Catch ex As Exception
            ' Any failure, including a failed item lookup, ends here and yields Nothing instead of
            ' the empty string.
            Return Nothing
        End Try

    End Function

#End Region

    ' The other eSocial codes of the item, by the rules in ItemESocialIncidencia.
    Public Function ItemESocial_NatRubr(ByVal CODVENDES As Long, ByVal tipocalculo As String, ByVal Ano As Integer, ByVal Mes As Integer) As String
        ' Each wrapper creates its own ItemBusiness and reloads the item, so filling every code
        ' for one item repeats the lookup once per code. None of these wrappers catches
        ' exceptions, so a failed lookup reaches the caller, unlike in ItemESocial_codIncIRRF.
        Return ItemESocialIncidencia.NatRubr(New ItemBusiness().ItemeSocialManutencao(CODVENDES, Ano, Mes))
    End Function
    ''' <summary>
    ''' The CP, CPRP and FGTS wrappers pass the calculation type on. The NatRubr, PIS/PASEP and SIND
    ''' wrappers hand over only the loaded item.
    ''' </summary>
    Public Function ItemESocial_codIncCP(ByVal CODVENDES As Long, ByVal tipocalculo As String, ByVal Ano As Integer, ByVal Mes As Integer) As String
        Return ItemESocialIncidencia.CodIncCP(New ItemBusiness().ItemeSocialManutencao(CODVENDES, Ano, Mes), tipocalculo)
    End Function
    Public Function ItemESocial_codIncCPRP(ByVal CODVENDES As Long, ByVal tipocalculo As String, ByVal Ano As Integer, ByVal Mes As Integer) As String
        Return ItemESocialIncidencia.CodIncCPRP(New ItemBusiness().ItemeSocialManutencao(CODVENDES, Ano, Mes), tipocalculo)
    End Function
    Public Function ItemESocial_codIncFGTS(ByVal CODVENDES As Long, ByVal tipocalculo As String, ByVal Ano As Integer, ByVal Mes As Integer) As String
        Return ItemESocialIncidencia.CodIncFGTS(New ItemBusiness().ItemeSocialManutencao(CODVENDES, Ano, Mes), tipocalculo)
    End Function
    Public Function ItemESocial_codIncPisPasep(ByVal CODVENDES As Long, ByVal tipocalculo As String, ByVal Ano As Integer, ByVal Mes As Integer) As String
        Return ItemESocialIncidencia.CodIncPisPasep(New ItemBusiness().ItemeSocialManutencao(CODVENDES, Ano, Mes))
    End Function
    ''' <summary>
    ''' The union code is the only wrapper here whose signature takes no calculation type.
    ''' </summary>
    Public Function ItemESocial_codIncSIND(ByVal CODVENDES As Long, ByVal Ano As Integer, ByVal Mes As Integer) As String
        Return ItemESocialIncidencia.CodIncSIND(New ItemBusiness().ItemeSocialManutencao(CODVENDES, Ano, Mes))
    End Function

End Class

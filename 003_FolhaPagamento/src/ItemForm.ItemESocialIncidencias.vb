Imports DevExpress.XtraEditors
Imports Business
Imports System.Data.SqlClient

Partial Public Class ItemForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a two-digit eSocial IRRF incidence code for the item. It returns an empty string
    ''' when no branch assigns one, and Nothing when any exception occurs.
    ''' </summary>
    Public Function ItemESocial_codIncIRRF(ByVal CODVENDES As Long, ByVal tipocalculo As String) As String

        Try

            ' Valores possiveis
            '            00 Não pagamento de renda
            '09 Pagamento de outras remunerações sem incidência de IRRF
            '10 Outros rendimentos não sujeitos ao Ajuste Anual - sem incidência de IRRF
            '11 Pagamento de outras remunerações com incidência de IRRF
            '12 Outros rendimentos sujeitos ao Ajuste Anual - com incidência de IRRF
            '13 Lançamento conta cessada
            ''R-1020
            Dim CodIncIrrf As String = ""
            Dim ItemDb As Business.Item
            Dim obj As New ItemBusiness
            ' If this returns Nothing, the next line throws and the Catch returns Nothing.
            ItemDb = obj.ItemeSocial(CODVENDES)

            ' Natureza is overwritten here from the loaded CODVENDES. For example, 499 gives 0 and
            ' 500 gives 1. Because only 0 and 1 are ever set, one of the Natureza branches below
            ' always matches.
            If ItemDb.CODVENDES < 500 Then
                ItemDb.Natureza = 0
            Else
                ItemDb.Natureza = 1
            End If

            ' The first matching branch wins, so NatRubr tests placed earlier take priority over
            ' the CODTAB tests below. For example, an item with NatRubr 1409 and CODTAB 13 gets
            ' 79, not 31.
            If ItemDb.NatRubr = 5001 Or ItemDb.NatRubr = 6002 Then
                '1	IRRF	S	S
                '2	IRRF S por fora	S	S
                '13	PLR S por fora 09 PLR S
                CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "12", "09")
            ElseIf ItemDb.NatRubr = 1023 Then '700
                '3	Remun Indenizatória Triblt	N	N
                CodIncIrrf = 75
            ElseIf ItemDb.NatRubr = 6006 Or ItemDb.NatRubr = 6007 Or ItemDb.NatRubr = 6102 Or ItemDb.NatRubr = 6103 Or ItemDb.NatRubr = 6104 Or ItemDb.NatRubr = 6105 Or ItemDb.NatRubr = 6107 Then '11	Pagamento de outras remunerações com incidência de IRRF
                ' 11 bruto	11 IRRF S bruto	S	S -Indenizações com IRRF lei 12.007/2009
                ' 74 Rem Trab Incorpóreo	N	N
                CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "74")


            ElseIf ItemDb.NatRubr = 1601 Or ItemDb.NatRubr = 1602 Or ItemDb.NatRubr = 1603 Or ItemDb.NatRubr = 1604 Then
                '14	Outros rendimentos tributáveis	N	N	N	N	con lev fer salári, férias	
                CodIncIrrf = 73

            ElseIf ItemDb.NatRubr = 1650 Then
                CodIncIrrf = 72

            ElseIf ItemDb.NatRubr = 1409 Then '700
                '15	Antecipação 13 primeira parcela	N	N	N	N	nc 08	
                CodIncIrrf = 79
            ElseIf ItemDb.NatRubr = 6106 Or ItemDb.CODTAB = 13 Or ItemDb.CODTAB = 86 Or CODVENDES = 2002 Then  '700
                '16	Férias gozadas	N	N	N	N	nc 07	
                CodIncIrrf = 31
            ElseIf ItemDb.CODTAB = 16 Or ItemDb.CODTAB = 21 Or ItemDb.CODTAB = 95 Then  '700
                '17	Substituição de férias	N	N	N	N	nc 06	
                CodIncIrrf = 32

            ElseIf ItemDb.NatRubr = 9201 Or ItemDb.NatRubr = 9205 Then

                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then
                    '71	Rendimentos recebidos acumuladamente - Ajuste anual - Rendimentos tributáveis	N	N
                    '23	Acúmulo	N	N	N	N	nc 20	
                    '20	Salário Família	N	N	N	N	nc 17	
                    '25	Salário Maternidade	N	N	N	N	nc 38	
                    '22	Abono PIS-Pasep	N	N	N	N	nc 18	
                    '24	Rescisão Prestação ação FND	N	N	N	N	nc 15	
                    '31	Diff  Salário 01	N	N	N	N	4199	
                    '33	Diff  Salário 02	N	N	N	N	4198	
                    If ItemDb.CODTAB = "11" Or CODVENDES = 2001 Then ' 30		
                        ' In this tipocalculo group, a CODTAB not listed here leaves the code
                        ' empty.
                        CodIncIrrf = 41
                    ElseIf ItemDb.CODTAB = "15" Or ItemDb.CODTAB = "23" Or ItemDb.CODTAB = "93" Then '700
                        '41	13º salário	N	N
                        '45	Licença premio	N	N
                        CodIncIrrf = 42
                    ElseIf ItemDb.CODTAB = "83" Then '700
                        '42	Adiantamento salário	N	N
                        CodIncIrrf = 43
                    ElseIf ItemDb.CODTAB = "14" Or ItemDb.CODTAB = "84" Or ItemDb.CODTAB = "90" Or ItemDb.CODTAB = "91" Then

                        '23	Acúmulo	N	N	N	N	nc 20
                        '26	Férias Art. 470	N	N	N	N	nc 07	
                        '27	Férias de Rescisão 	N	N	N	N	nc 32	
                        '27	Férias de Rescisão 	N	N	N	N	 nc 05 Ferias indenizadas
                        CodIncIrrf = 41

                    ElseIf ItemDb.CODTAB = "94" Or ItemDb.CODTAB = "20" Then '700
                        '27	Férias de Rescisão 	N	N	N	N	 nc 05 Ferias vencidas simples
                        '27	Férias de Rescisão 	N	N	N	N	 nc 31 Ferias vencidas dobradas
                        '27	Férias de Rescisão 	N	N	N	N	 nc 36 mesmo periodo
                        CodIncIrrf = 42
                    End If

                ElseIf tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22" Then
                    ' And binds tighter than Or, so this reads as CODTAB 15, 23 or 93, or (CODTAB
                    ' 94 and CODVENDES 1011). The next ElseIf likewise tests CODTAB 94 only
                    ' together with CODVENDES other than 1011. Both branches give 42, so any
                    ' CODTAB 94 item ends up with 42.
                    If ItemDb.CODTAB = "15" Or ItemDb.CODTAB = "23" Or ItemDb.CODTAB = "93" Or ItemDb.CODTAB = "94" And ItemDb.CODVENDES = 1011 Then '700
                        '41	13º salário	N	N
                        '45	Licença premio	N	N
                        CodIncIrrf = 42
                    ElseIf ItemDb.CODTAB = "17" Or ItemDb.CODTAB = "20" Or ItemDb.CODTAB = "94" And ItemDb.CODVENDES <> 1011 Then '700
                        '23	Acúmulo	N	N	N	N	nc 20
                        '27	Férias de Rescisão 	N	N	N	N	 nc 05 Ferias vencidas simples
                        '27	Férias de Rescisão 	N	N	N	N	 nc 31 Ferias vencidas dobradas
                        '27	Férias de Rescisão 	N	N	N	N	 nc 36 mesmo periodo
                        CodIncIrrf = 42

                    End If
                    ' This is a separate If after the branches above, and none of them match
                    ' CODTAB 96. The numeric 12 is converted to "12".
                    If ItemDb.CODTAB = "96" Then '700
                        '58	Adiant. de Resc	N	N	N
                        CodIncIrrf = 12
                    End If

                    ' This depends on the shared Empresa and Mes values at call time, not on the
                    ' parameters. It applies only when nothing above assigned a code.
                    If Business.Shared.Empresa = 28 And Business.Shared.Mes = 12 Then
                        If CodIncIrrf = "" Then
                            If ItemDb.CODTAB = "11" Or CODVENDES = 2001 Then ' 30
                                '71	Rendimentos recebidos acumuladamente - Ajuste anual - Rendimentos tributáveis	N	N
                                'nc 30	discussao ferias colecti/meio/terço 	2000 COLETIVO	N	N
                                ''nc 05 Ferias vencidas
                                '25	Salário Maternidade	N	N	N	N	nc 38	
                                '24	Rescisão Prestação ação FND	N	N	N	N	nc 15	

                                CodIncIrrf = 42
                            End If
                            ' This is a separate If, not an ElseIf. An item with CODTAB 14 and
                            ' CODVENDES 2001 first gets 42 above, and this line then sets it to
                            ' 47.
                            If ItemDb.CODTAB = "14" Then '700
                                'nc 05 Ferias
                                CodIncIrrf = 47

                            End If
                        End If
                    End If
                ElseIf tipocalculo = "30" Or tipocalculo = "31" Then '700
                    ' Only NatRubr 9201 is tested here. In this group, 9205 items always fall to
                    ' the Else and get 12 or 09 depending on INCIRRF.
                    If ItemDb.NatRubr = 9201 And ItemDb.CODTAB = "14" Then ' 30
                        'nc 05 Ferias vencidas simples
                        '27	Férias de Rescisão 	N	N	Férias
                        CodIncIrrf = 41
                    ElseIf ItemDb.NatRubr = 9201 And ItemDb.CODTAB = "11" Then '700
                        'nc 04 Ferias vencidas dobradas
                        '27	Férias de Rescisão 	N	N	N	N	 nc 31 Ferias vencidas dobradas
                        CodIncIrrf = 41
                    ElseIf ItemDb.NatRubr = 9201 And ItemDb.CODTAB = "20" Then '700
                        'nc 36 meio e meio	9202 FERIAS SALARIO IMUNIZADO	S	N	N
                        '27	Férias de Rescisão 	N	N	N	N	 nc 36 mesmo periodo
                        CodIncIrrf = 42
                    ElseIf ItemDb.NatRubr = 9201 And ItemDb.CODTAB = "23" Then '700
                        CodIncIrrf = 42
                    Else
                        '1	IRRF	S	S
                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "12", "09")

                    End If
                ElseIf tipocalculo = "40" Then '700
                    ' Only CODTAB 83, 84 and 85 are mapped here. Any other CODTAB returns an empty
                    ' string.
                    If ItemDb.CODTAB = "83" Then
                        '42	Adiantamento salário	N	N
                        CodIncIrrf = 43
                    ElseIf ItemDb.CODTAB = "84" Then '700
                        '44	Férias de Rescisão Contrato Parc	N	N
                        CodIncIrrf = 43
                    ElseIf ItemDb.CODTAB = "85" Then '700
                        '44	Férias de Rescisão Contrato Parc	N	N
                        CodIncIrrf = 33
                    End If
                ElseIf tipocalculo = "0" Then
                    '36	Substituição PLR	N	N
                    CodIncIrrf = 41
                End If

            ElseIf ItemDb.NatRubr = 9213 Then

                ' tipocalculo 30 and 31 both give 51. For 0 and unlisted values the result stays
                ' empty.
                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then '700

                    '39	Férias Mensalista 	N	N
                    CodIncIrrf = 51
                ElseIf tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22" Then '700
                    '46	Férias Mensalista Cessada	N	N
                    CodIncIrrf = 52
                ElseIf tipocalculo = "30" Then '700
                    '	'39	Férias Mensalista 	N	N
                    CodIncIrrf = 51
                ElseIf tipocalculo = "31" Then
                    '39	Férias Mensalista 	N	N
                    CodIncIrrf = 51
                ElseIf tipocalculo = "40" Then
                    '47	Férias Mensalista Resc.	N	N	N	N	 nc 05 Ferias vencidas simples
                    CodIncIrrf = 53

                End If

            ElseIf ItemDb.NatRubr = 6004 Or ItemDb.NatRubr = 6129 Then '11	Pagamento de outras remunerações com incidência de IRRF
                ' 11 bruto	11 IRRF S bruto	S	S -Indenizações com IRRF lei 12.007/2009
                ' 74 Rem Trab Incorpóreo	N	N
                '4	IRRF da rescisão	S	S
                '43	Subsídios e Auxílios 	S 	IRRF sobre subsídios e benefícios
                'IRRF S subsídios  11 outros rendimentos com IR,
                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then '700

                    ' For tipocalculo 20, 21 and 22 no branch assigns a code, so the result is
                    ' empty. For 30 and 31 the result is 74 regardless of INCIRRF.
                    CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09") '	14	Diferenca	S 	S

                ElseIf tipocalculo = "30" Then '700
                    CodIncIrrf = 74
                ElseIf tipocalculo = "31" Then
                    CodIncIrrf = 74
                End If

            ElseIf ItemDb.NatRubr = 9253 Then
                ' Written as a string to keep the leading zero. A numeric 9 would be converted to
                ' "9".
                CodIncIrrf = "09"
            ElseIf ItemDb.NatRubr = 9938 And CODVENDES = 1015 And (tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11") Then '700
                '5	IRRF S PA mensalista	S	S
                CodIncIrrf = "70" '	05	Complemento Insalubridade	N	N	N	N	ft 01 insalubridade
            ElseIf ItemDb.NatRubr = 9938 And CODVENDES = 1016 And (tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22") Then '700
                '6	IRRF cessada S por fora	S	S
                CodIncIrrf = "71" '	05	Complemento Insalubridade	N	N	N	N	ft 01 insalubridade
            ElseIf ItemDb.NatRubr = 1099 And CODVENDES = 1017 And (tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11") Then '700
                '24	13ºsal res IRR mens	S	S
                CodIncIrrf = "76" 'END
            ElseIf ItemDb.NatRubr = 1099 And CODVENDES = 1018 And (tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22") Then '700
                '24	13ºsal res IRR mens	S	S
                CodIncIrrf = "77" 'END

            ElseIf ItemDb.NatRubr = 9989 And CODVENDES = 1019 And (tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11") Then '700
                '24	13ºsal res IRR mens	S	S
                CodIncIrrf = "68" 'END
            ElseIf ItemDb.NatRubr = 9989 And CODVENDES = 1020 And (tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22") Then '700
                '24	13ºsal res IRR mens	S	S
                CodIncIrrf = "68" 'END

            Else

                ' Any INCIRRF value other than "S" yields 09. A tipocalculo outside the listed
                ' groups returns an empty string.
                If tipocalculo = "10" Or tipocalculo = "12" Or tipocalculo = "11" Then
                    If ItemDb.Natureza = "0" Then
                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09")
                    ElseIf ItemDb.Natureza = "1" Then
                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09")
                    End If
                ElseIf tipocalculo = "20" Or tipocalculo = "21" Or tipocalculo = "22" Then '700
                    If ItemDb.Natureza = "0" Then

                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "12", "09")

                        ' For tipocalculo 20 with Natureza 0, the result is always 09, whatever
                        ' INCIRRF holds.
                        If tipocalculo = "20" Then '700
                            'NENHUM FOI MONTADO COM 09
                            CodIncIrrf = "09"
                        End If

                    ElseIf ItemDb.Natureza = "1" Then

                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "12", "09")

                    End If

                ElseIf tipocalculo = "30" Then '700

                    If ItemDb.Natureza = "0" Then
                        ' In tipocalculo 30 and 31, Natureza 0 with NatRubr 6001 is the only case
                        ' that gives 12 instead of 11. Natureza 1 always gives 11 or 09.
                        If ItemDb.NatRubr = 6001 Then
                            CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "12", "09")
                        Else
                            CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09")
                        End If

                        ' '1	IRRF	S	S
                    ElseIf ItemDb.Natureza = "1" Then
                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09")
                    End If
                ElseIf tipocalculo = "31" Then
                    If ItemDb.Natureza = "0" Then
                        If ItemDb.NatRubr = 6001 Then
                            CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "12", "09")
                        Else
                            CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09")
                        End If
                        ' '1	IRRF	S	S
                    ElseIf ItemDb.Natureza = "1" Then
                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09")
                    End If
                ElseIf tipocalculo = "40" Then '700

                    If ItemDb.Natureza = "0" Then

                        ' Both Natureza values give the same result here.
                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "13", "09")

                    ElseIf ItemDb.Natureza = "1" Then

                        CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "13", "09")


                    End If

                ElseIf tipocalculo = "0" Then
                    CodIncIrrf = IIf(ItemDb.INCIRRF = "S", "11", "09")
                End If
            End If
            Return CodIncIrrf
        Catch ex As Exception

            ' The exception is discarded. Callers must treat Nothing, as well as an empty string,
            ' as "no code".
            Return Nothing
        End Try
    End Function

    ' The other eSocial codes of the item, by the rules in ItemESocialIncidencia.
    Public Function ItemESocial_NatRubr(ByVal CODVENDES As Long, ByVal tipocalculo As String) As String
        Return ItemESocialIncidencia.NatRubr(New ItemBusiness().ItemeSocial(CODVENDES))
    End Function
    Public Function ItemESocial_codIncCP(ByVal CODVENDES As Long, ByVal tipocalculo As String) As String
        Return ItemESocialIncidencia.CodIncCP(New ItemBusiness().ItemeSocial(CODVENDES), tipocalculo)
    End Function
    Public Function ItemESocial_codIncCPRP(ByVal CODVENDES As Long, ByVal tipocalculo As String) As String
        Return ItemESocialIncidencia.CodIncCPRP(New ItemBusiness().ItemeSocial(CODVENDES), tipocalculo)
    End Function
    Public Function ItemESocial_codIncFGTS(ByVal CODVENDES As Long, ByVal tipocalculo As String) As String
        Return ItemESocialIncidencia.CodIncFGTS(New ItemBusiness().ItemeSocial(CODVENDES), tipocalculo)
    End Function
    Public Function ItemESocial_codIncPisPasep(ByVal CODVENDES As Long, ByVal tipocalculo As String) As String
        Return ItemESocialIncidencia.CodIncPisPasep(New ItemBusiness().ItemeSocial(CODVENDES))
    End Function
    Public Function ItemESocial_codIncSIND(ByVal CODVENDES As Long) As String
        Return ItemESocialIncidencia.CodIncSIND(New ItemBusiness().ItemeSocial(CODVENDES))
    End Function

End Class

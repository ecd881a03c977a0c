Imports Business

Partial Public Class ManutencaoEsocialForm
    Inherits Form

#Region "Funções, subs"


    ''' <summary>
    ''' Fills the month's ItemESocial maintenance rows with each item's nature and incidence codes
    ''' per calculation type, and removes rows for types the item no longer uses. It returns True
    ''' only when every save succeeded, at least one item was calculated, and no checked row has an
    ''' empty incidence column. CODVENDES 0 rebuilds all items; any other value works on itemList as
    ''' set by the caller.
    ''' </summary>
    Public Function ItemESocial_Alimenta(ByVal CODVENDES As Integer, ByVal Ano As Integer, ByVal Mes As Integer) As Boolean
        ' Everything runs inside one Try. An exception from any lookup, save, delete or list call
        ' skips the remaining items and types and lands in the Catch at the end, which returns
        ' False. Rows saved or deleted before the exception are not rolled back in this method, so
        ' the table can hold a partly rebuilt month.
        Try
            Dim tem As Boolean
            ' ok holds the result of the most recent insert, update or month-wide delete. It is
            ' tested right after each insert or update, so an earlier value, such as the result of
            ' the delete at the start of a full run, is overwritten before any test reads it.
            Dim ok As Boolean

            ' This starting list is replaced by the query result below. If that query gives
            ' Nothing, the whole missing-nature check is skipped and the run goes straight on to
            ' writing rows.
            Dim list_item As New List(Of Item)
            ' N counts the items added to the missing-nature report. Any value above 0 aborts the
            ' run before a single maintenance row is inserted or updated.
            Dim N As Integer = 0
            ' Header of the missing-nature report. One line per item is appended in the loop
            ' below.
            Dim relatorio As String = "ALTERAR OS SEGUINTES REGISTROS NO CADASTRO DOS ITENS:" & vbCrLf & vbCrLf

            ' The establishment code is read once per run and passed to every insert. Updates do
            ' not receive it.
            Dim IDEstabelecimento As Integer = New FirmaBusiness().GetCodEstabelecimentoManutencao(Ano, Mes)
            ' prev_13 only changes how the type-21 count is obtained below.
            Dim prev_13 As Boolean = New InformacaoEmpregadorBusiness().GetInformacaoEmpregador.ParcelaUnica13

            ' Only a full run (CODVENDES = 0) clears the month's maintenance rows first, and then
            ' every row is rebuilt from the current calculations. A single-item run keeps existing
            ' rows and relies on the insert or update logic below.
            If CODVENDES = 0 Then
                ' The same call with the same arguments is made at the end when incidence columns
                ' are found empty, so both places clear the same set of the month's maintenance
                ' rows.
                ok = New ItemeSocialBusiness().DeleteTodosManutencao(False, Ano, Mes)
            End If

            ' The first argument of 1 selects the list checked for a missing nature. Its items are
            ' tested with 0 as the type argument.
            list_item = New ItemBusiness().ListItemESocialManutencao(1, Ano, Mes)

            ' The Nothing test keeps For Each from throwing on a missing list. An empty list
            ' leaves N at 0, and the run continues.
            If list_item IsNot Nothing Then
                ' Only items returned by the missing-nature query are checked here. The items
                ' actually written come from itemList further down, which is filled by a separate
                ' call with a different first argument.
                For Each i In list_item
                    If i.CODVENDES = 506 Then
                        Dim stop_ As Integer = 1
                    End If
                    ' Each of these three checks passes True and type 0, while the writing loop
                    ' calls the same methods with explicit types such as 10, 20 or 30. Their
                    ' counts are only compared with 0, so the size of a count makes no difference
                    ' here.
                    Dim calculo_mensal As Integer = New ItemBusiness().VerificaCalculoMensalItemManutencao(i.CODVENDES, True, 0, Ano, Mes)
                    Dim calculo_13 As Integer = New ItemBusiness().VerificaCalculo13ItemManutencao(i.CODVENDES, True, 0, Ano, Mes)
                    Dim calculo_recisao As Integer = New ItemBusiness().VerificaCalculoRescisaoItemManutencao(i.CODVENDES, True, 0, Ano, Mes)

                    ' The monthly, 13th-salary and rescission counts decide the report line. An item
                    ' with several counts positive is still listed once.
                    If calculo_mensal > 0 Or calculo_13 > 0 Or calculo_recisao > 0 Then
                        ' N rises by one for each item that has a calculation in at least one of
                        ' the three groups, so N equals the number of report lines added.
                        N = N + 1
                        ' Example: if items 15 and 240 both have monthly calculations, the report
                        ' gets two lines, "Item: 15. Cadastrar Natureza e-Social!" and then the
                        ' same text for 240, each ending in a line break.
                        relatorio = relatorio & "Item: " & i.CODVENDES & ". Cadastrar Natureza e-Social!" & vbCrLf
                    End If
                Next

                ' A missing nature stops the run before any row is written. On a full run the
                ' month's rows were already cleared at the start, so the month is left without
                ' rows until the items are corrected and the run is repeated.
                If N > 0 Then
                    ' The saving reminder is appended once, after a blank line, and only on this
                    ' failure path.
                    relatorio &= vbCrLf & "Para Controle, favor SALVAR este Relatório antes de FECHAR! "
                    ' The whole report is handed to RelatorioInconsistencia before returning, so
                    ' every item without a nature is listed in one go rather than one item per
                    ' run.
                    RelatorioInconsistencia(relatorio)
                    ' This exit leaves Cursor and manutencaoButton as they are, unlike the
                    ' save-failure exits further down, which reset both before returning.
                    Return False
                End If
            End If

            ' A full run passes 0 to ListItemESocialManutencao, the same query used for the nature
            ' check but with 0 instead of 1 as its first argument.
            If CODVENDES = 0 Then
                ' When CODVENDES is not 0, the list is not reloaded here. The loop runs over
                ' whatever the form field itemList already holds, so the caller must fill it
                ' before a single-item run.
                itemList = New ItemBusiness().ListItemESocialManutencao(CODVENDES, Ano, Mes)
            End If

            ' Each item is handled type by type in a fixed order: monthly 10 to 12, 13th salary 20
            ' to 22, rescission 30 and 31, vacation 40, then the special items 2000 to 2003 and
            ' 1013 to 1020. A failed save ends the whole function, so later types of the same item
            ' and all later items are not written.
            For Each item In itemList

                If item.CODVENDES = 1011 Then
                    Dim stop_ As Integer = 1
                End If

                ' The union code is computed once per item and written unchanged into every row of
                ' that item, whatever the calculation type.
                Dim CodIncSIND As String = ItemESocial_codIncSIND(item.CODVENDES, Ano, Mes)

                ' Each monthly type (10, 11, 12) is counted separately, so each gets its own row
                ' below.
                Dim calculoMensal10 As Integer = New ItemBusiness().VerificaCalculoMensalItemManutencao(item.CODVENDES, True, 10, Ano, Mes)
                ' Each monthly count uses the same query with True and its own type, so an item
                ' can qualify for type 11 without qualifying for 10 or 12, and each type is
                ' written or skipped on its own count.
                Dim calculoMensal11 As Integer = New ItemBusiness().VerificaCalculoMensalItemManutencao(item.CODVENDES, True, 11, Ano, Mes)
                Dim calculoMensal12 As Integer = New ItemBusiness().VerificaCalculoMensalItemManutencao(item.CODVENDES, True, 12, Ano, Mes)
                ' The 13th-salary counts come from a separate query method, called with True and
                ' type 20, 21 or 22.
                Dim calculo1320 As Integer = New ItemBusiness().VerificaCalculo13ItemManutencao(item.CODVENDES, True, 20, Ano, Mes)
                Dim calculo1321 As Integer = New ItemBusiness().VerificaCalculo13ItemManutencao(item.CODVENDES, True, 21, Ano, Mes)
                ' When the employer's ParcelaUnica13 flag is set and Business.Shared.Mes is 12,
                ' the type-21 count is replaced by a type-20 query with the second argument False.
                If prev_13 And Business.Shared.Mes = 12 Then
                    ' The December test reads Business.Shared.Mes, not the Mes argument of this
                    ' function, so it follows whatever month is stored there. Example: with
                    ' ParcelaUnica13 set and Business.Shared.Mes at 12, an item that the type-20
                    ' query with False counts gets a positive calculo1321, and so a type-21 row is
                    ' written for it even with no type-21 calculation.
                    calculo1321 = New ItemBusiness().VerificaCalculo13ItemManutencao(item.CODVENDES, False, 20, Ano, Mes)
                End If
                Dim calculo1322 As Integer = New ItemBusiness().VerificaCalculo13ItemManutencao(item.CODVENDES, True, 22, Ano, Mes)
                ' Rescission counts use a third query method, with types 30 and 31.
                Dim calculoRescisao30 As Integer = New ItemBusiness().VerificaCalculoRescisaoItemManutencao(item.CODVENDES, True, 30, Ano, Mes)
                Dim calculoRescisao31 As Integer = New ItemBusiness().VerificaCalculoRescisaoItemManutencao(item.CODVENDES, True, 31, Ano, Mes)
                ' Vacation is counted through the monthly query with type 40.
                Dim calculoFerias As Integer = New ItemBusiness().VerificaCalculoMensalItemManutencao(item.CODVENDES, True, 40, Ano, Mes)
                ' These counts take no item code, so every iteration of the loop gets the same
                ' values for the month.
                Dim calculoautonomo As Integer = New ItemBusiness().VerificaCalculoAutonomoManutencao(Ano, Mes)
                ' calculoFGTS only gates item 1013 below and calculoFGTS_13 only gates item 1014.
                ' For every other item these counts matter only through the combined test that
                ' follows.
                Dim calculoFGTS As Integer = New ItemBusiness().VerificaCalculoFGTSManutencao(Ano, Mes)
                Dim calculoFGTS_13 As Integer = New ItemBusiness().VerificaCalculoFGTS_13Manutencao(Ano, Mes)
                ' calculoAposentado gates only item 1015 and calculoAposentado13 only item 1016.
                Dim calculoAposentado As Integer = New ItemBusiness().VerificaCalculoAposentadoManutencao(Ano, Mes)
                Dim calculoAposentado13 As Integer = New ItemBusiness().VerificaCalculoAposentado13Manutencao(Ano, Mes)
                ' calculoMolestia gates only item 1017 and calculoMolestia13 only item 1018.
                Dim calculoMolestia As Integer = New ItemBusiness().VerificaCalculoMolestiaManutencao(Ano, Mes)
                Dim calculoMolestia13 As Integer = New ItemBusiness().VerificaCalculoMolestia13Manutencao(Ano, Mes)
                ' calculoDescontoSimp gates only item 1019 and calculoDescontoSimp13 only item
                ' 1020. calculoautonomo, above, gates only items 2000 to 2003.
                Dim calculoDescontoSimp As Integer = New ItemBusiness().VerificaCalculoDescontoManutencao(Ano, Mes)
                Dim calculoDescontoSimp13 As Integer = New ItemBusiness().VerificaCalculoDesconto13Manutencao(Ano, Mes)
                ' All month-wide counts are tested here. Once any of them is nonzero, every item
                ' in the list passes this test.
                If (calculoMensal10 <> 0) Or (calculoMensal11 <> 0) Or (calculoMensal12 <> 0) Or (calculo1320 <> 0) Or (calculo1321 <> 0) Or (calculo1322 <> 0) _
                    Or (calculoRescisao30 <> 0) Or (calculoRescisao31 <> 0) Or (calculoFerias <> 0) Or (calculoautonomo <> 0) Or (calculoFGTS <> 0) Or (calculoFGTS_13 <> 0) _
                    Or (calculoAposentado <> 0) Or (calculoAposentado13 <> 0) Or (calculoMolestia <> 0) Or (calculoMolestia13 <> 0) Or (calculoDescontoSimp <> 0) Or (calculoDescontoSimp13 <> 0) Then

                    If item.CODVENDES = 1013 Then
                        Dim irrul As String = "irrul"
                    End If

                    ' Items with one of these natures or CODTAB values get no monthly rows (types
                    ' 10, 11 and 12). The Else branch removes any such rows they already have.
                    If item.NatRubr <> 6001 And item.NatRubr <> 6003 And item.NatRubr <> 6004 And item.NatRubr <> 6007 And item.NatRubr <> 6101 _
                    And item.NatRubr <> 6102 And item.NatRubr <> 6103 And item.NatRubr <> 6104 And item.NatRubr <> 6105 And item.NatRubr <> 6106 _
                    And item.NatRubr <> 6107 And item.NatRubr <> 6901 And item.NatRubr <> 6904 And item.NatRubr <> 9205 And item.CODTAB <> "15" _
                    And item.CODTAB <> "16" And item.CODTAB <> "17" And item.CODTAB <> "20" And item.CODTAB <> "21" And item.CODTAB <> "23" _
                    And item.CODTAB <> "83" Then

                        ' With NatRubr 5501 the type-10 row is skipped, and existing type-10 rows
                        ' are not removed either.
                        If calculoMensal10 > 0 Then
                            If item.NatRubr <> 5501 Then
                                ' The six ItemESocial_ helpers take item code, type, year and
                                ' month. Their results go to InsertManutencao and UpdateManutencao
                                ' in a fixed order: nature, CP, CPRP, IRRF, FGTS, the union code,
                                ' then PIS. They are typed Object, so the FGTS comparisons below
                                ' are late-bound.
                                Dim CodIncMen10 As Object = ItemESocial_NatRubr(item.CODVENDES, 10, Ano, Mes)
                                Dim CodIncCP10 As Object = ItemESocial_codIncCP(item.CODVENDES, 10, Ano, Mes)
                                Dim CodIncCPrp10 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 10, Ano, Mes)
                                Dim CodIncIRRF10 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 10, Ano, Mes)
                                Dim CodIncFGTS10 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 10, Ano, Mes)
                                Dim CodIncPis10 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 10, Ano, Mes)
                                ' flag10 is set to True only after a pass that needs no second
                                ' write. The FGTS "00" branch jumps past that assignment with
                                ' Continue While, which starts another pass.
                                Dim flag10 As Boolean = False

                                While flag10 = False
                                    ' The lookup is repeated at the start of every pass, so the
                                    ' second pass compares against what the table holds after the
                                    ' first pass saved.
                                    Dim item10 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(10, item.CODVENDES, Ano, Mes)
                                    If item10 Is Nothing Then
                                        ' InsertManutencao takes the type first, then the item
                                        ' code, the six codes with the union code between FGTS and
                                        ' PIS, then the establishment code, year and month.
                                        ok = New ItemeSocialBusiness().InsertManutencao(10, item.CODVENDES, CodIncMen10, CodIncCP10, CodIncCPrp10, CodIncIRRF10, CodIncFGTS10, CodIncSIND, CodIncPis10, IDEstabelecimento, Ano, Mes)
                                    Else

                                        ' A different FGTS code inserts a new row instead of
                                        ' updating the one found. The forced "00" pass for codes
                                        ' below 500 therefore adds a second row of the same type
                                        ' rather than overwriting the first.
                                        If item10.CodIncFGTS <> CodIncFGTS10 Then
                                            ok = New ItemeSocialBusiness().InsertManutencao(10, item.CODVENDES, CodIncMen10, CodIncCP10, CodIncCPrp10, CodIncIRRF10, CodIncFGTS10, CodIncSIND, CodIncPis10, IDEstabelecimento, Ano, Mes)
                                        Else
                                            ' UpdateManutencao finds the row by item10.ID alone,
                                            ' so the row keeps its type, item and establishment,
                                            ' and only the codes are rewritten.
                                            ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen10, CodIncCP10, CodIncCPrp10, CodIncIRRF10, CodIncFGTS10, CodIncSIND, CodIncPis10, item10.ID, Ano, Mes)
                                        End If
                                    End If

                                    ' A failed save returns False at once, after restoring the
                                    ' cursor and re-enabling the button. Rows already written
                                    ' earlier in this run stay in place. DoEvents lets the form
                                    ' process pending messages before control returns.
                                    If ok = False Then
                                        ' The message names the item, year and month.
                                        ' MessageBox.Show blocks until the user closes it, so the
                                        ' cursor and button are reset only after that.
                                        MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Cursor = Cursors.Arrow
                                        manutencaoButton.Enabled = True
                                        Application.DoEvents()
                                        Return ok
                                    End If

                                    ' Item codes below 500 get a second pass with the FGTS code
                                    ' forced to "00". That pass already holds "00", so the loop
                                    ' ends after at most two passes. For example, item 120 with a
                                    ' type-10 FGTS code other than "00" is written once with that
                                    ' code, then looked up and written again with "00".
                                    If item.CODVENDES < 500 And CodIncFGTS10 <> "00" Then
                                        CodIncFGTS10 = "00"
                                        Continue While
                                    End If

                                    ' Reaching this line means the last save succeeded and no
                                    ' forced "00" pass is pending for type 10.
                                    flag10 = True
                                End While
                            End If
                        End If

                        ' Unlike types 10 and 12, type 11 has no NatRubr 5501 test and is written
                        ' for that nature too.
                        If calculoMensal11 > 0 Then
                            ' Type 11 reads its codes with type 11, so its incidence codes can
                            ' differ from those of the same item's type-10 and type-12 rows.
                            Dim CodIncMen11 As Object = ItemESocial_NatRubr(item.CODVENDES, 11, Ano, Mes)
                            Dim CodIncCP11 As Object = ItemESocial_codIncCP(item.CODVENDES, 11, Ano, Mes)
                            Dim CodIncCPrp11 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 11, Ano, Mes)
                            Dim CodIncIRRF11 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 11, Ano, Mes)
                            Dim CodIncFGTS11 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 11, Ano, Mes)
                            Dim CodIncPis11 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 11, Ano, Mes)
                            ' The loop below follows the type-10 pattern: at most two passes, the
                            ' second only for item codes below 500 whose FGTS code was not yet
                            ' "00".
                            Dim flag11 As Boolean = False

                            While flag11 = False
                                ' Like type 10, type 11 looks up its existing row with
                                ' VerificaItemeSocialManutencao.
                                Dim item11 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(11, item.CODVENDES, Ano, Mes)
                                If item11 Is Nothing Then
                                    ok = New ItemeSocialBusiness().InsertManutencao(11, item.CODVENDES, CodIncMen11, CodIncCP11, CodIncCPrp11, CodIncIRRF11, CodIncFGTS11, CodIncSIND, CodIncPis11, IDEstabelecimento, Ano, Mes)
                                Else
                                    If item11.CodIncFGTS <> CodIncFGTS11 Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(11, item.CODVENDES, CodIncMen11, CodIncCP11, CodIncCPrp11, CodIncIRRF11, CodIncFGTS11, CodIncSIND, CodIncPis11, IDEstabelecimento, Ano, Mes)
                                    Else
                                        ' The update keeps the row's ID and type, and only the
                                        ' codes change.
                                        ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen11, CodIncCP11, CodIncCPrp11, CodIncIRRF11, CodIncFGTS11, CodIncSIND, CodIncPis11, item11.ID, Ano, Mes)
                                    End If
                                End If

                                ' A failed type-11 save returns at once, and the item's type-10
                                ' row written just before stays in the table.
                                If ok = False Then
                                    MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Cursor = Cursors.Arrow
                                    manutencaoButton.Enabled = True
                                    Application.DoEvents()
                                    Return ok
                                End If

                                ' Example: item 45 with type-11 FGTS code "11" is saved with "11",
                                ' then saved again on the next pass with "00". Item 600 with the
                                ' same code is saved only once.
                                If item.CODVENDES < 500 And CodIncFGTS11 <> "00" Then
                                    CodIncFGTS11 = "00"
                                    Continue While
                                End If

                                flag11 = True
                            End While
                        End If

                        ' This count is only reached for items that passed the NatRubr and CODTAB
                        ' exclusions above.
                        If calculoMensal12 > 0 Then
                            ' As with type 10, NatRubr 5501 skips type 12 and leaves existing
                            ' type-12 rows as they are.
                            If item.NatRubr <> 5501 Then
                                ' Codes for type 12 are read with type 12.
                                Dim CodIncMen12 As Object = ItemESocial_NatRubr(item.CODVENDES, 12, Ano, Mes)
                                Dim CodIncCP12 As Object = ItemESocial_codIncCP(item.CODVENDES, 12, Ano, Mes)
                                Dim CodIncCPrp12 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 12, Ano, Mes)
                                Dim CodIncIRRF12 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 12, Ano, Mes)
                                Dim CodIncFGTS12 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 12, Ano, Mes)
                                Dim CodIncPis12 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 12, Ano, Mes)
                                Dim flag12 As Boolean = False

                                While flag12 = False
                                    ' Type 12 also uses the monthly lookup, like 10, 11 and 40.
                                    Dim item12 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(12, item.CODVENDES, Ano, Mes)
                                    If item12 Is Nothing Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(12, item.CODVENDES, CodIncMen12, CodIncCP12, CodIncCPrp12, CodIncIRRF12, CodIncFGTS12, CodIncSIND, CodIncPis12, IDEstabelecimento, Ano, Mes)
                                    Else
                                        If item12.CodIncFGTS <> CodIncFGTS12 Then
                                            ok = New ItemeSocialBusiness().InsertManutencao(12, item.CODVENDES, CodIncMen12, CodIncCP12, CodIncCPrp12, CodIncIRRF12, CodIncFGTS12, CodIncSIND, CodIncPis12, IDEstabelecimento, Ano, Mes)
                                        Else
                                            ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen12, CodIncCP12, CodIncCPrp12, CodIncIRRF12, CodIncFGTS12, CodIncSIND, CodIncPis12, item12.ID, Ano, Mes)
                                        End If
                                    End If

                                    ' A failed type-12 save leaves the item's type-10 and type-11
                                    ' rows in place.
                                    If ok = False Then
                                        MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Cursor = Cursors.Arrow
                                        manutencaoButton.Enabled = True
                                        Application.DoEvents()
                                        Return ok
                                    End If

                                    ' The "00" second-pass rule is the same for all three monthly
                                    ' types.
                                    If item.CODVENDES < 500 And CodIncFGTS12 <> "00" Then
                                        CodIncFGTS12 = "00"
                                        Continue While
                                    End If

                                    flag12 = True
                                End While
                            End If
                        End If
                    Else
                        ' This branch runs for every item with one of the excluded natures or
                        ' CODTAB values, whether or not any of its monthly counts is positive.
                        Dim deletar As List(Of ItemeSocial)

                        ' The filter is passed as literal text next to the item code, beginning
                        ' with AND and naming IDTipoCalculo. Keep that form when adding types. The
                        ' Delete results go into tem and are never checked, so a failed delete
                        ' does not stop the run.
                        deletar = New ItemeSocialBusiness().VerificaItemeSocialDeletarManutencao(item.CODVENDES, "AND ( IDTipoCalculo = 10 OR IDTipoCalculo = 11 OR IDTipoCalculo = 12 )", Ano, Mes)

                        ' For Each over a Nothing list throws, which sends control to the Catch
                        ' and ends the run. An empty list deletes nothing and the item moves on to
                        ' the 13th-salary types.
                        For Each i In deletar
                            ' Rows are deleted one by one by ID, each through a new
                            ' ItemeSocialBusiness.
                            tem = New ItemeSocialBusiness().Delete(i.ID)
                        Next
                    End If

                    ' An item with Variavel "N" gets no 13th-salary rows (types 20 to 22), and any
                    ' it already has are removed.
                    If item.Variavel <> "N" Then

                        ' The Variavel gate comes first; inside it, each of types 20, 21 and 22
                        ' needs its own positive count.
                        If calculo1320 > 0 Then
                            ' Codes for type 20 are read with type 20.
                            Dim CodIncMen20 As Object = ItemESocial_NatRubr(item.CODVENDES, 20, Ano, Mes)
                            Dim CodIncCP20 As Object = ItemESocial_codIncCP(item.CODVENDES, 20, Ano, Mes)
                            Dim CodIncCPrp20 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 20, Ano, Mes)
                            Dim CodIncIRRF20 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 20, Ano, Mes)
                            Dim CodIncFGTS20 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 20, Ano, Mes)
                            Dim CodIncPis20 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 20, Ano, Mes)
                            ' flag20 follows the same two-pass rule as the monthly types.
                            Dim flag20 As Boolean = False

                            If item.CODVENDES = 4 Then
                                Dim stop_ As Integer = 1

                                Dim bla20 = Format(CODVENDES, "0000#") & "-" & IDEstabelecimento & "-" & CodIncCP20 & "-" & CodIncCPrp20 & "-" & CodIncFGTS20 & "-" & CodIncIRRF20 & "-" & CodIncPis20
                            End If

                            While flag20 = False
                                ' Types 20 to 22 look up the existing row with
                                ' VerificaItemeSocial_13SalarioManutencao, while types 10 to 12
                                ' and 40 use VerificaItemeSocialManutencao.
                                Dim item20 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocial_13SalarioManutencao(20, item.CODVENDES, Ano, Mes)
                                If item20 Is Nothing Then
                                    ' A new type-20 row gets the same establishment code as every
                                    ' other insert in this run.
                                    ok = New ItemeSocialBusiness().InsertManutencao(20, item.CODVENDES, CodIncMen20, CodIncCP20, CodIncCPrp20, CodIncIRRF20, CodIncFGTS20, CodIncSIND, CodIncPis20, IDEstabelecimento, Ano, Mes)
                                Else
                                    If item20.CodIncFGTS <> CodIncFGTS20 Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(20, item.CODVENDES, CodIncMen20, CodIncCP20, CodIncCPrp20, CodIncIRRF20, CodIncFGTS20, CodIncSIND, CodIncPis20, IDEstabelecimento, Ano, Mes)
                                    Else
                                        ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen20, CodIncCP20, CodIncCPrp20, CodIncIRRF20, CodIncFGTS20, CodIncSIND, CodIncPis20, item20.ID, Ano, Mes)
                                    End If
                                End If

                                ' A failed type-20 save leaves the item's monthly rows, written
                                ' earlier, in place.
                                If ok = False Then
                                    MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Cursor = Cursors.Arrow
                                    manutencaoButton.Enabled = True
                                    Application.DoEvents()
                                    Return ok
                                End If

                                ' Example: item 4 with a type-20 FGTS code other than "00" is
                                ' saved with that code, then saved again with "00" on a second
                                ' pass.
                                If item.CODVENDES < 500 And CodIncFGTS20 <> "00" Then
                                    CodIncFGTS20 = "00"
                                    Continue While
                                End If

                                flag20 = True
                            End While
                        End If

                        ' calculo1321 may hold the substituted December count from above, in which
                        ' case this block writes a type-21 row whose codes are still read with
                        ' type 21.
                        If calculo1321 > 0 Then
                            Dim CodIncMen21 As Object = ItemESocial_NatRubr(item.CODVENDES, 21, Ano, Mes)
                            Dim CodIncCP21 As Object = ItemESocial_codIncCP(item.CODVENDES, 21, Ano, Mes)
                            Dim CodIncCPrp21 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 21, Ano, Mes)
                            Dim CodIncIRRF21 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 21, Ano, Mes)
                            Dim CodIncFGTS21 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 21, Ano, Mes)
                            Dim CodIncPis21 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 21, Ano, Mes)
                            Dim flag21 As Boolean = False

                            While flag21 = False
                                ' Type 21 is looked up with the 13th-salary lookup, as are types
                                ' 20 and 22.
                                Dim item21 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocial_13SalarioManutencao(21, item.CODVENDES, Ano, Mes)
                                If item21 Is Nothing Then
                                    ok = New ItemeSocialBusiness().InsertManutencao(21, item.CODVENDES, CodIncMen21, CodIncCP21, CodIncCPrp21, CodIncIRRF21, CodIncFGTS21, CodIncSIND, CodIncPis21, IDEstabelecimento, Ano, Mes)
                                Else

                                    ' A row found with a different FGTS code is left as it is, and
                                    ' a new type-21 row is inserted beside it.
                                    If item21.CodIncFGTS <> CodIncFGTS21 Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(21, item.CODVENDES, CodIncMen21, CodIncCP21, CodIncCPrp21, CodIncIRRF21, CodIncFGTS21, CodIncSIND, CodIncPis21, IDEstabelecimento, Ano, Mes)
                                    Else
                                        ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen21, CodIncCP21, CodIncCPrp21, CodIncIRRF21, CodIncFGTS21, CodIncSIND, CodIncPis21, item21.ID, Ano, Mes)
                                    End If
                                End If

                                ' A failed type-21 save leaves the item's type-20 row in place.
                                If ok = False Then
                                    MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Cursor = Cursors.Arrow
                                    manutencaoButton.Enabled = True
                                    Application.DoEvents()
                                    Return ok
                                End If

                                ' The same "00" rule as type 20 applies here.
                                If item.CODVENDES < 500 And CodIncFGTS21 <> "00" Then
                                    CodIncFGTS21 = "00"
                                    Continue While
                                End If

                                flag21 = True
                            End While
                        End If

                        ' Type 22 uses its own count, which the December substitution does not
                        ' touch.
                        If calculo1322 > 0 Then
                            Dim CodIncMen22 As Object = ItemESocial_NatRubr(item.CODVENDES, 22, Ano, Mes)
                            Dim CodIncCP22 As Object = ItemESocial_codIncCP(item.CODVENDES, 22, Ano, Mes)
                            Dim CodIncCPrp22 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 22, Ano, Mes)
                            Dim CodIncIRRF22 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 22, Ano, Mes)
                            Dim CodIncFGTS22 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 22, Ano, Mes)
                            Dim CodIncPis22 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 22, Ano, Mes)
                            Dim flag22 As Boolean = False

                            While flag22 = False
                                ' Type 22 uses the same 13th-salary lookup as types 20 and 21.
                                Dim item22 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocial_13SalarioManutencao(22, item.CODVENDES, Ano, Mes)
                                If item22 Is Nothing Then
                                    ok = New ItemeSocialBusiness().InsertManutencao(22, item.CODVENDES, CodIncMen22, CodIncCP22, CodIncCPrp22, CodIncIRRF22, CodIncFGTS22, CodIncSIND, CodIncPis22, IDEstabelecimento, Ano, Mes)
                                Else

                                    If item22.CodIncFGTS <> CodIncFGTS22 Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(22, item.CODVENDES, CodIncMen22, CodIncCP22, CodIncCPrp22, CodIncIRRF22, CodIncFGTS22, CodIncSIND, CodIncPis22, IDEstabelecimento, Ano, Mes)
                                    Else
                                        ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen22, CodIncCP22, CodIncCPrp22, CodIncIRRF22, CodIncFGTS22, CodIncSIND, CodIncPis22, item22.ID, Ano, Mes)
                                    End If
                                End If

                                ' A failed type-22 save leaves the item's earlier rows of this run
                                ' in place.
                                If ok = False Then
                                    MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Cursor = Cursors.Arrow
                                    manutencaoButton.Enabled = True
                                    Application.DoEvents()
                                    Return ok
                                End If

                                ' The same "00" rule applies to type 22.
                                If item.CODVENDES < 500 And CodIncFGTS22 <> "00" Then
                                    CodIncFGTS22 = "00"
                                    Continue While
                                End If

                                flag22 = True
                            End While
                        End If
                    Else
                        ' Variavel "N" sends the item here whatever its 13th-salary counts are.
                        Dim deletar As List(Of ItemeSocial)

                        ' The filter names types 20, 21 and 22 inside parentheses, in the same
                        ' form as the monthly filter.
                        deletar = New ItemeSocialBusiness().VerificaItemeSocialDeletarManutencao(item.CODVENDES, "AND ( IDTipoCalculo = 20 OR IDTipoCalculo = 21 OR IDTipoCalculo = 22 )", Ano, Mes)

                        ' As with the monthly deletes, the results go into tem, and a Nothing list
                        ' would throw into the Catch.
                        For Each i In deletar
                            tem = New ItemeSocialBusiness().Delete(i.ID)
                        Next
                    End If

                    ' This gate compares with the full word "Não", while the 13th-salary and
                    ' vacation gates compare with "N". Any other value writes types 30 and 31;
                    ' "Não" removes them.
                    If item.Rescisao <> "Não" Then

                        ' Inside the rescission gate, types 30 and 31 each need their own positive
                        ' count.
                        If calculoRescisao30 > 0 Then
                            ' Codes for type 30 are read with type 30.
                            Dim CodIncMen30 As Object = ItemESocial_NatRubr(item.CODVENDES, 30, Ano, Mes)
                            Dim CodIncCP30 As Object = ItemESocial_codIncCP(item.CODVENDES, 30, Ano, Mes)
                            Dim CodIncCPrp30 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 30, Ano, Mes)
                            Dim CodIncIRRF30 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 30, Ano, Mes)
                            Dim CodIncFGTS30 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 30, Ano, Mes)
                            Dim CodIncPis30 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 30, Ano, Mes)
                            Dim flag30 As Boolean = False

                            While flag30 = False
                                ' Rescission types 30 and 31 also look up their rows with the
                                ' 13th-salary lookup.
                                Dim item30 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocial_13SalarioManutencao(30, item.CODVENDES, Ano, Mes)
                                ' When no row is found the codes are inserted as a new type-30
                                ' row.
                                If item30 Is Nothing Then
                                    ok = New ItemeSocialBusiness().InsertManutencao(30, item.CODVENDES, CodIncMen30, CodIncCP30, CodIncCPrp30, CodIncIRRF30, CodIncFGTS30, CodIncSIND, CodIncPis30, IDEstabelecimento, Ano, Mes)
                                Else
                                    ' A different FGTS code adds a second type-30 row instead of
                                    ' changing the one found.
                                    If item30.CodIncFGTS <> CodIncFGTS30 Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(30, item.CODVENDES, CodIncMen30, CodIncCP30, CodIncCPrp30, CodIncIRRF30, CodIncFGTS30, CodIncSIND, CodIncPis30, IDEstabelecimento, Ano, Mes)
                                    Else
                                        ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen30, CodIncCP30, CodIncCPrp30, CodIncIRRF30, CodIncFGTS30, CodIncSIND, CodIncPis30, item30.ID, Ano, Mes)
                                    End If
                                End If

                                ' A failed type-30 save ends the run with the item's monthly and
                                ' 13th-salary rows already written.
                                If ok = False Then
                                    MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Cursor = Cursors.Arrow
                                    manutencaoButton.Enabled = True
                                    Application.DoEvents()
                                    Return ok
                                End If

                                ' The same "00" rule applies to type 30.
                                If item.CODVENDES < 500 And CodIncFGTS30 <> "00" Then
                                    CodIncFGTS30 = "00"
                                    Continue While
                                End If

                                flag30 = True
                            End While
                        End If

                        ' Type 31 reads its codes with type 31.
                        If calculoRescisao31 > 0 Then
                            Dim CodIncMen31 As Object = ItemESocial_NatRubr(item.CODVENDES, 31, Ano, Mes)
                            Dim CodIncCP31 As Object = ItemESocial_codIncCP(item.CODVENDES, 31, Ano, Mes)
                            Dim CodIncCPrp31 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 31, Ano, Mes)
                            Dim CodIncIRRF31 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 31, Ano, Mes)
                            Dim CodIncFGTS31 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 31, Ano, Mes)
                            Dim CodIncPis31 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 31, Ano, Mes)
                            Dim flag31 As Boolean = False

                            While flag31 = False
                                ' Type 31 uses the same lookup as type 30.
                                Dim item31 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocial_13SalarioManutencao(31, item.CODVENDES, Ano, Mes)
                                If item31 Is Nothing Then
                                    ok = New ItemeSocialBusiness().InsertManutencao(31, item.CODVENDES, CodIncMen31, CodIncCP31, CodIncCPrp31, CodIncIRRF31, CodIncFGTS31, CodIncSIND, CodIncPis31, IDEstabelecimento, Ano, Mes)
                                Else
                                    If item31.CodIncFGTS <> CodIncFGTS31 Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(31, item.CODVENDES, CodIncMen31, CodIncCP31, CodIncCPrp31, CodIncIRRF31, CodIncFGTS31, CodIncSIND, CodIncPis31, IDEstabelecimento, Ano, Mes)
                                    Else
                                        ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen31, CodIncCP31, CodIncCPrp31, CodIncIRRF31, CodIncFGTS31, CodIncSIND, CodIncPis31, item31.ID, Ano, Mes)
                                    End If
                                End If

                                ' A failed type-31 save leaves the type-30 row in place.
                                If ok = False Then
                                    MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Cursor = Cursors.Arrow
                                    manutencaoButton.Enabled = True
                                    Application.DoEvents()
                                    Return ok
                                End If

                                ' The same "00" rule applies to type 31.
                                If item.CODVENDES < 500 And CodIncFGTS31 <> "00" Then
                                    CodIncFGTS31 = "00"
                                    Continue While
                                End If

                                flag31 = True
                            End While
                        End If
                    Else
                        ' A Rescisao value of exactly "Não" sends the item here.
                        Dim deletar As List(Of ItemeSocial)

                        ' The filter names only types 30 and 31, inside parentheses.
                        deletar = New ItemeSocialBusiness().VerificaItemeSocialDeletarManutencao(item.CODVENDES, "AND ( IDTipoCalculo = 30 OR IDTipoCalculo = 31 )", Ano, Mes)

                        For Each i In deletar
                            tem = New ItemeSocialBusiness().Delete(i.ID)
                        Next
                    End If

                    ' With VariavelFerias "N" the vacation rows of type 40 are removed. Any other
                    ' value writes type 40 when the vacation count is positive.
                    If item.VariavelFerias <> "N" Then

                        ' VariavelFerias other than "N" is not enough on its own: a type-40 row is
                        ' written only when the vacation count is also positive.
                        If calculoFerias > 0 Then
                            ' Codes for type 40 are read with type 40.
                            Dim CodIncMen40 As Object = ItemESocial_NatRubr(item.CODVENDES, 40, Ano, Mes)
                            Dim CodIncCP40 As Object = ItemESocial_codIncCP(item.CODVENDES, 40, Ano, Mes)
                            Dim CodIncCPrp40 As Object = ItemESocial_codIncCPRP(item.CODVENDES, 40, Ano, Mes)
                            Dim CodIncIRRF40 As Object = ItemESocial_codIncIRRF(item.CODVENDES, 40, Ano, Mes)
                            Dim CodIncFGTS40 As Object = ItemESocial_codIncFGTS(item.CODVENDES, 40, Ano, Mes)
                            Dim CodIncPis40 As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 40, Ano, Mes)
                            Dim flag40 As Boolean = False

                            While flag40 = False
                                ' Type 40 uses the monthly lookup, like types 10 to 12.
                                Dim item40 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(40, item.CODVENDES, Ano, Mes)
                                If item40 Is Nothing Then
                                    ok = New ItemeSocialBusiness().InsertManutencao(40, item.CODVENDES, CodIncMen40, CodIncCP40, CodIncCPrp40, CodIncIRRF40, CodIncFGTS40, CodIncSIND, CodIncPis40, IDEstabelecimento, Ano, Mes)
                                Else
                                    If item40.CodIncFGTS <> CodIncFGTS40 Then
                                        ok = New ItemeSocialBusiness().InsertManutencao(40, item.CODVENDES, CodIncMen40, CodIncCP40, CodIncCPrp40, CodIncIRRF40, CodIncFGTS40, CodIncSIND, CodIncPis40, IDEstabelecimento, Ano, Mes)
                                    Else
                                        ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen40, CodIncCP40, CodIncCPrp40, CodIncIRRF40, CodIncFGTS40, CodIncSIND, CodIncPis40, item40.ID, Ano, Mes)
                                    End If
                                End If

                                ' A failed type-40 save ends the run with all earlier rows of this
                                ' item in place.
                                If ok = False Then
                                    MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Cursor = Cursors.Arrow
                                    manutencaoButton.Enabled = True
                                    Application.DoEvents()
                                    Return ok
                                End If

                                ' The same "00" rule applies to type 40.
                                If item.CODVENDES < 500 And CodIncFGTS40 <> "00" Then
                                    CodIncFGTS40 = "00"
                                    Continue While
                                End If

                                flag40 = True
                            End While
                        End If
                    Else
                        ' VariavelFerias "N" sends the item here.
                        Dim deletar As List(Of ItemeSocial)

                        ' Unlike the other filters, this one is a single condition without
                        ' parentheses, but it still begins with AND.
                        deletar = New ItemeSocialBusiness().VerificaItemeSocialDeletarManutencao(item.CODVENDES, "AND IDTipoCalculo = 40 ", Ano, Mes)

                        For Each i In deletar
                            tem = New ItemeSocialBusiness().Delete(i.ID)
                        Next

                    End If

                    ' Codes 2000 to 2003 are stored under type 0 with one insert or update. They
                    ' do not get the FGTS "00" second pass used for the other types.
                    If calculoautonomo > 0 Then

                        ' Any other item skips this block even when calculoautonomo is positive.
                        If item.CODVENDES = 2000 Or item.CODVENDES = 2001 Or item.CODVENDES = 2002 Or item.CODVENDES = 2003 Then
                            ' All six codes are read with type 0.
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 0, Ano, Mes)

                            ' Autonomous rows are looked up and inserted under type 0.
                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            ' There is no FGTS comparison here, so a row found is always updated,
                            ' and at most one type-0 row is written for the item in this block.
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(0, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            ' A failed save takes the same exit as the typed blocks: message,
                            ' cursor, button, then False.
                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoFGTS > 0 Then
                        ' Only item 1013 is written from calculoFGTS.
                        If item.CODVENDES = 1013 Then

                            ' A new row takes the type returned by VerificaIdTipoCalculoManutencao
                            ' for the month. The incidence codes are still read with type 0, and
                            ' the existing row is looked up under type 0.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculoManutencao(Ano, Mes)
                            ' The codes for 1013 are read with type 0 even though a new row is
                            ' stored under ID_TIPo_Calculo.
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 0, Ano, Mes)

                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            ' Example: if VerificaIdTipoCalculoManutencao returns 10, a missing
                            ' row is inserted as type 10 with codes read for type 0, while an
                            ' existing type-0 row is updated in place and keeps type 0.
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            ' A failed save for item 1013 ends the run like any other save
                            ' failure.
                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoFGTS_13 > 0 Then
                        ' Only item 1014 is written from calculoFGTS_13.
                        If item.CODVENDES = 1014 Then '"13° Salário Complementar FGTS"

                            ' Same pattern as item 1013, using the type returned by
                            ' VerificaIdTipoCalculo_13Manutencao for a new row.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculo_13Manutencao(Ano, Mes)
                            ' As for 1013, the codes come from type 0, whatever type a new row is
                            ' stored under.
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 0, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 0, Ano, Mes)

                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            ' The insert-or-update choice follows item 1013: search under type 0,
                            ' insert under ID_TIPo_Calculo.
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoAposentado > 0 Then
                        ' Only item 1015 is written from calculoAposentado.
                        If item.CODVENDES = 1015 Then

                            ' Here the incidence codes and any new row use the type returned for
                            ' the month, while the existing-row lookup stays on type 0.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculoAposentadoManutencao(Ano, Mes)
                            ' Unlike 1013 and 1014, the codes here are read with ID_TIPo_Calculo,
                            ' so they match the type a new row is stored under.
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)

                            ' The existing row is still searched under type 0. Example: with
                            ' ID_TIPo_Calculo 12, codes are read for type 12 and a new row is
                            ' saved as type 12, but an existing type-0 row is updated instead and
                            ' keeps type 0.
                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoAposentado13 > 0 Then
                        ' Only item 1016 is written from calculoAposentado13.
                        If item.CODVENDES = 1016 Then

                            ' Same pattern as item 1015, with the type taken from
                            ' VerificaIdTipoCalculoAposentado13Manutencao.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculoAposentado13Manutencao(Ano, Mes)
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)

                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            ' The insert-or-update choice follows item 1015.
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoMolestia > 0 Then
                        ' Only item 1017 is written from calculoMolestia.
                        If item.CODVENDES = 1017 Then

                            ' Same pattern as item 1015, with the type taken from
                            ' VerificaIdTipoCalculoMolestiaManutencao.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculoMolestiaManutencao(Ano, Mes)
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)

                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            ' The insert-or-update choice follows item 1015.
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoMolestia13 > 0 Then
                        ' Only item 1018 is written from calculoMolestia13.
                        If item.CODVENDES = 1018 Then

                            ' Same pattern as item 1015, with the type taken from
                            ' VerificaIdTipoCalculoMolestia13Manutencao.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculoMolestia13Manutencao(Ano, Mes)
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)

                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoDescontoSimp > 0 Then
                        ' Only item 1019 is written from calculoDescontoSimp.
                        If item.CODVENDES = 1019 Then '"Desconto Simplificado"

                            ' Same pattern as item 1015, with the type taken from
                            ' VerificaIdTipoCalculoDescontoSimpManutencao.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculoDescontoSimpManutencao(Ano, Mes)
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)

                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                    If calculoDescontoSimp13 > 0 Then
                        ' Only item 1020 is written from calculoDescontoSimp13.
                        If item.CODVENDES = 1020 Then '"Desconto Simplificado 13"

                            ' Same pattern as item 1015, with the type taken from
                            ' VerificaIdTipoCalculoDescontoSimp13Manutencao.
                            Dim ID_TIPo_Calculo As Integer = New ItemBusiness().VerificaIdTipoCalculoDescontoSimp13Manutencao(Ano, Mes)
                            Dim CodIncMen As Object = ItemESocial_NatRubr(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncCPrp As Object = ItemESocial_codIncCPRP(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)
                            Dim CodIncPis As Object = ItemESocial_codIncPisPasep(item.CODVENDES, ID_TIPo_Calculo, Ano, Mes)

                            Dim item0 As ItemeSocial = New ItemeSocialBusiness().VerificaItemeSocialManutencao(0, item.CODVENDES, Ano, Mes)
                            If item0 Is Nothing Then
                                ok = New ItemeSocialBusiness().InsertManutencao(ID_TIPo_Calculo, item.CODVENDES, CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, IDEstabelecimento, Ano, Mes)
                            Else
                                ok = New ItemeSocialBusiness().UpdateManutencao(CodIncMen, CodIncCP, CodIncCPrp, CodIncIRRF, CodIncFGTS, CodIncSIND, CodIncPis, item0.ID, Ano, Mes)
                            End If

                            ' This is the last save in the item loop; once it passes, the loop
                            ' moves on to the next item.
                            If ok = False Then
                                MessageBox.Show(String.Format("Erro ao salvar o item: {0} do Ano: {1} do Mês: {2}!", item.CODVENDES, Ano, Mes), "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Cursor = Cursors.Arrow
                                manutencaoButton.Enabled = True
                                Application.DoEvents()
                                Return ok
                            End If
                        End If
                    End If

                End If

            Next

            ' The list read with True must not be empty. If no item was calculated for the month,
            ' the run fails with a notice. The list read with False is filtered below for empty
            ' incidence columns.
            Dim itemList10 As List(Of ItemeSocial) = New ItemBusiness().ListItemESocialErrorManutencao(True, Ano, Mes)
            ' The list read with False holds the rows whose columns are checked one by one below.
            Dim itemList20 As List(Of ItemeSocial) = New ItemBusiness().ListItemESocialErrorManutencao(False, Ano, Mes)

            ' Calling Count on a Nothing list throws, which the Catch turns into a False result.
            If itemList10.Count = 0 Then
                ' This assignment replaces the report text instead of appending to it.
                relatorio = "----ATENÇÃO----" & vbCrLf & vbCrLf & "Não existe Cálculo na competência " & Mes & "/" & Ano & vbCrLf & "É necessário existir Item calculado para gerar o e-Social."
                ' Unlike the empty-column check further down, this path returns without deleting
                ' the rows written in this run.
                RelatorioInconsistencia(relatorio)
                Return False
            Else
                ' When itemList20 is empty, the run falls through to return True.
                If itemList20.Count > 0 Then

                    ' The header replaces the earlier report text. The missing-nature lines never
                    ' reach this point, because that path has already returned.
                    relatorio = "ATENÇÃO - OS SEGUINTES ITENS ESTÃO FALTANDO INFORMAÇÕES" & vbCrLf &
                        "APRESENTE ESTE RELATÓRIO PARA O SUPORTE DA MILELOR!" & vbCrLf

                    ' Each column is filtered separately, so an item missing two columns appears
                    ' twice in the report, once per column.
                    Dim semCodIncCP As List(Of ItemeSocial) = itemList20.Where(Function(x) x.CodIncCP = "").ToList
                    Dim semCodIncCPRP As List(Of ItemeSocial) = itemList20.Where(Function(x) x.CodIncCPRP = "").ToList
                    Dim semCodIncIRRF As List(Of ItemeSocial) = itemList20.Where(Function(x) x.CodIncIRRF = "").ToList
                    Dim semCodIncFGTS As List(Of ItemeSocial) = itemList20.Where(Function(x) x.CodIncFGTS = "").ToList
                    Dim semCodIncPisPasep As List(Of ItemeSocial) = itemList20.Where(Function(x) x.CodIncPisPasep = "").ToList

                    If semCodIncCP.Count > 0 Then
                        For Each Item In semCodIncCP
                            ' Example: item 1013 with an empty CodIncCP adds "O item 1013 está sem
                            ' informação na coluna CodIncCP da tabela ItemESocial." on a new line.
                            relatorio = relatorio & vbCrLf & "O item " & Item.CodVendes & " está sem informação na coluna CodIncCP da tabela ItemESocial."
                        Next
                    End If

                    If semCodIncCPRP.Count > 0 Then
                        For Each Item In semCodIncCPRP
                            ' The CPRP gaps come after all CP gaps, so the report is grouped by
                            ' column, not by item.
                            relatorio = relatorio & vbCrLf & "O item " & Item.CodVendes & " está sem informação na coluna CodIncCPRP da tabela ItemESocial."
                        Next
                    End If

                    If semCodIncIRRF.Count > 0 Then
                        For Each Item In semCodIncIRRF
                            relatorio = relatorio & vbCrLf & "O item " & Item.CodVendes & " está sem informação na coluna CodIncIRRF da tabela ItemESocial."
                        Next
                    End If

                    If semCodIncFGTS.Count > 0 Then
                        For Each Item In semCodIncFGTS
                            relatorio = relatorio & vbCrLf & "O item " & Item.CodVendes & " está sem informação na coluna CodIncFGTS da tabela ItemESocial."
                        Next
                    End If

                    If semCodIncPisPasep.Count > 0 Then
                        For Each Item In semCodIncPisPasep
                            relatorio = relatorio & vbCrLf & "O item " & Item.CodVendes & " está sem informação na coluna CodIncPisPasep da tabela ItemESocial."
                        Next
                    End If

                    ' The saving reminder closes the report after a blank line.
                    relatorio &= vbCrLf & vbCrLf & "Para Controle, favor SALVAR este Relatório antes de FECHAR! "
                    ' The report is shown before the month's rows are deleted on the next line.
                    RelatorioInconsistencia(relatorio)
                    ' After the gaps are reported, all maintenance rows of the month are removed
                    ' and the run returns False. The next run therefore starts from an empty
                    ' month.
                    ok = New ItemeSocialBusiness().DeleteTodosManutencao(False, Ano, Mes)
                    ' This exit does not reset Cursor or manutencaoButton.
                    Return False
                End If
            End If

            ' True is returned only when no save failed, the list read with True is not empty and
            ' the list read with False is empty.
            Return True

        Catch ex As Exception
            ' The exception text is shown as it is, with the function name as the caption.
            MessageBox.Show(ex.Message, "ItemESocial_Alimenta", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The cursor and button are reset as on a save failure.
            Cursor = Cursors.Arrow
            manutencaoButton.Enabled = True
            Application.DoEvents()
            ' False is returned, and rows written before the exception stay in the table.
            Return False
        End Try

    End Function

#End Region

End Class

Imports Business
Imports System.Data.OleDb
Imports FolhaPagamento.LogErro
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ItemForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes ItemESocial rows for each item and calculation type. Returns True only when every
    ''' save succeeded and the final check found calculated items with no missing columns. A code of
    ''' 0 rebuilds the rows for all items. Every failure path returns False, and only the report
    ''' shown tells the user which failure occurred.
    ''' </summary>
    Public Function ItemESocial_Alimenta(ByVal CODVENDES As Integer) As Boolean
        ' Everything runs inside one Try, so an exception from any business call or form member
        ' ends the run through the Catch at the end. Rows inserted, updated or deleted before the
        ' exception are not undone here. With a zero code, that can leave the table only partly
        ' rebuilt.
        Try

            ' achou always holds the result of the most recent DeleteTodos, Insert, Update or
            ' Delete call. Only the values from Insert and Update are tested. After DeleteTodos
            ' and inside the deletion loops the value is stored and then overwritten by the next
            ' call.
            Dim EmpresaBusiness As FirmaBusiness
            Dim achou As Boolean

            ' Filled by the nature check below and read only there.
            Dim itensrescisao As New List(Of Business.Item)
            ' Counts the items that block the run. Only whether it is above zero matters; the
            ' count itself is not shown to the user.
            Dim errodebase As Integer = 0
            ' Each blocked item adds one line to this text. If the run is not blocked, the final
            ' check either replaces this text or leaves it unused.
            Dim msg As String = "ALTERAR OS SEGUINTES REGISTROS NO CADASTRO DOS ITENS:" + vbCrLf + vbCrLf
            ' Read once before any item is processed, so every Insert in the run gets the same
            ' establishment code.
            Dim CodEstab As Integer

            EmpresaBusiness = New FirmaBusiness
            ' Only Insert receives the establishment code. Update is never given it.
            CodEstab = EmpresaBusiness.GetCodEstabelecimento()


            ' The employer information is read once per run, and only its single-installment flag
            ' is used from it.
            Dim InformacaoEmpregadorBusiness As InformacaoEmpregadorBusiness
            Dim InformacaoEmpregador As InformacaoEmpregador
            InformacaoEmpregadorBusiness = New InformacaoEmpregadorBusiness
            InformacaoEmpregador = InformacaoEmpregadorBusiness.GetInformacaoEmpregador
            ' Used only inside the item loop, together with [Shared].Mes, to choose how the
            ' type-21 flag is computed. Outside month 12 this value has no effect.
            Dim ParcelaUnica As Boolean = InformacaoEmpregador.ParcelaUnica13

            ' A zero code means a full rebuild. The whole ItemESocial table is cleared here and
            ' itemList is reloaded further down. With a nonzero code nothing is cleared, and the
            ' loop runs over itemList as it already stands on the form.
            If CODVENDES = 0 Then
                ' The result is stored but not tested, so a failed clear does not stop the run.
                ' The next save overwrites achou.
                achou = (New ItemeSocialBusiness).DeleteTodos(False)
            End If
            ' Each item in this list (1 = active items without a nature) that appears in a monthly,
            ' 13th or rescission calculation stops the run before anything is written, and the
            ' report names every such item. With a zero code
            ' the table has already been cleared by this point, so a blocked full run leaves it
            ' empty.
            itensrescisao = (New ItemBusiness).ListItemeSocial(1)
            ' A Nothing list skips the whole nature check, and the run goes on to write rows as if
            ' no item were blocked.
            If Not itensrescisao Is Nothing Then
                For Each emp In itensrescisao
                    ' These three checks pass 0 as the last argument, while the per-type checks in
                    ' the main loop pass a calculation type such as 10, 20 or 30. All three run
                    ' for every listed item, even when the first one is already positive.
                    Dim it As Integer = (New ItemBusiness).VerificaCalculoMensalItem(emp.CODVENDES, True, 0)
                    Dim it13 As Integer = (New ItemBusiness).VerificaCalculo13Item(emp.CODVENDES, True, 0)
                    Dim itR As Integer = (New ItemBusiness).VerificaCalculoRescisaoItem(emp.CODVENDES, True, 0)
                    ' The monthly, 13th and rescission results decide whether an item blocks the run.
                    If it > 0 Or it13 > 0 Or itR > 0 Then

                        ' Example: if items 7 and 9 both appear in a calculation, errodebase ends
                        ' at 2. msg then holds the header followed by one line for item 7 and one
                        ' for item 9, in list order.
                        errodebase = errodebase + 1
                        msg = msg & "Item: " & emp.CODVENDES & ". Cadastrar Natureza e-Social!" & vbCrLf

                    End If
                Next

                ' Any single blocked item is enough to cancel the whole run.
                If errodebase > 0 Then

                    ' The closing line is added once, after all blocked items are listed, so it
                    ' always ends the report.
                    msg = msg & vbCrLf & "Para Controle, favor SALVAR este Relatório antes de FECHAR! "
                    RelatorioInconsistencia(msg)

                    ' When this return is taken, no Insert or Update has run. For a zero code,
                    ' though, the DeleteTodos above has already run.
                    Return False
                End If
            End If
            ' This reload uses code 0, the same value as the check above, so it lists every item
            ' rather than one.
            If CODVENDES = 0 Then

                ' itemList is a member of the form, not a local. For a nonzero code it is used as
                ' other code left it, so it must already hold the items to process. A Nothing list
                ' makes the For Each below throw, and the Catch turns that into False.
                itemList = (New ItemBusiness).ListItemeSocial(CODVENDES)
            End If


            ' For each item the order is: gather all flags; write or delete types 10 to 12; then
            ' 20 to 22; then 30 and 31; then 40; then the fixed item codes. Each write block
            ' returns False on its first failed save, so later types and later items are not
            ' reached.
            For Each item In itemList
                'verifica calculo mensal e tabela 13
                Dim CodincSIND As String
                ' The union dues code depends only on the item, so every calculation type written
                ' for that item gets the same value.
                CodincSIND = Me.ItemESocial_codIncSIND(item.CODVENDES)
                ' Each of these values only has to be nonzero to let the item into the blocks
                ' below, but each write block tests its own value as greater than zero. A negative
                ' result therefore lets the item in without writing that type.
                Dim ItemMensal As Integer = (New ItemBusiness).VerificaCalculoMensalItem(item.CODVENDES, True, 10)
                Dim ItemMensal1 As Integer = (New ItemBusiness).VerificaCalculoMensalItem(item.CODVENDES, True, 11)
                Dim ItemMensal2 As Integer = (New ItemBusiness).VerificaCalculoMensalItem(item.CODVENDES, True, 12)
                ' Types 20, 21 and 22 each get their own check. The type-21 result from this line
                ' stands unless the single-installment rule just below replaces it.
                Dim Item13 As Integer = (New ItemBusiness).VerificaCalculo13Item(item.CODVENDES, True, 20)
                Dim Item132 As Integer = (New ItemBusiness).VerificaCalculo13Item(item.CODVENDES, True, 21)
                ' If the employer pays the 13th in a single installment and the current month is
                ' 12, type 21 is not decided by the type-21 check above. It is decided by the
                ' type-20 check with the second flag False.
                If ParcelaUnica And [Shared].Mes = 12 Then
                    ' Example: with single installment in month 12, an item whose type-20 check
                    ' with the flag False is positive gets a type-21 row, even if the type-21
                    ' check above returned 0. In any other month, or without single installment,
                    ' this line does not run and the type-21 check decides.
                    Item132 = (New ItemBusiness).VerificaCalculo13Item(item.CODVENDES, False, 20)
                End If
                Dim Item133 As Integer = (New ItemBusiness).VerificaCalculo13Item(item.CODVENDES, True, 22)
                ' Termination types 30 and 31 use the rescission check. Vacation type 40 below
                ' does not have a separate check.
                Dim objItemRes As Integer = (New ItemBusiness).VerificaCalculoRescisaoItem(item.CODVENDES, True, 30)
                Dim objItemRes13 As Integer = (New ItemBusiness).VerificaCalculoRescisaoItem(item.CODVENDES, True, 31)


                ' Vacation reuses VerificaCalculoMensalItem with 40 as the type, so it goes
                ' through the same check as the monthly types 10 to 12.
                Dim ItemFerias As Integer = (New ItemBusiness).VerificaCalculoMensalItem(item.CODVENDES, True, 40)

                ' These checks take no item code, so each one gives the same result for every item
                ' in the loop. The choice of item is made by the fixed item codes tested in the
                ' blocks below.
                Dim CalculoAutonomo As Integer = (New ItemBusiness).VerificaCalculoAutonomo
                ' The two FGTS flags are part of the entry condition below. Whenever either is
                ' nonzero, every item in itemList therefore enters the write blocks, not only
                ' items 1013 and 1014.
                Dim CalculoFGTS As Integer = (New ItemBusiness).VerificaCalculoFGTS
                Dim CalculoFGTS13 As Integer = (New ItemBusiness).VerificaCalculoFGTS_13


                ' These two values feed only the blocks for items 1015 and 1016 further down.
                Dim CalculoApose As Integer = (New ItemBusiness).VerificaCalculoAposentado
                Dim CalculoApose13 As Integer = (New ItemBusiness).VerificaCalculoAposentado13


                ' These two values feed only the blocks for items 1017 and 1018 further down.
                Dim CalculoMolestia As Integer = (New ItemBusiness).VerificaCalculoMolestia
                Dim CalculoMolestia13 As Integer = (New ItemBusiness).VerificaCalculoMolestia13

                ' These two values feed only the blocks for items 1019 and 1020 further down.
                Dim CalculoDesconto As Integer = (New ItemBusiness).VerificaCalculoDesconto
                Dim CalculoDesconto13 As Integer = (New ItemBusiness).VerificaCalculoDesconto13

                ' Only these flags let an item in. The retired, Molestia and discount flags are
                ' not part of this condition, so their blocks run only when one of the listed
                ' flags is also nonzero.
                If ItemMensal <> 0 Or ItemMensal1 <> 0 Or ItemMensal2 <> 0 Or Item13 <> 0 Or Item132 <> 0 Or Item133 <> 0 Or objItemRes <> 0 Or objItemRes13 <> 0 Or ItemFerias <> 0 Or CalculoAutonomo <> 0 Or CalculoFGTS <> 0 Or CalculoFGTS13 <> 0 Then
                    ' Items with one of these NatRubr values or CODTAB codes get no rows for types
                    ' 10, 11 or 12, and the Else branch deletes any such rows they already have.
                    ' The 13th, termination, vacation and fixed-code blocks below still run for
                    ' these items.
                    If item.NatRubr <> 6001 And item.NatRubr <> 6003 And item.NatRubr <> 6004 And item.NatRubr <> 6007 And item.NatRubr <> 6101 And item.NatRubr <> 6102 And item.NatRubr <> 6103 And item.NatRubr <> 6104 And item.NatRubr <> 6105 And item.NatRubr <> 6106 And item.NatRubr <> 6107 And item.NatRubr <> 6901 And item.NatRubr <> 6904 And item.NatRubr <> 9205 And item.CODTAB <> "15" And item.CODTAB <> "16" And item.CODTAB <> "17" And item.CODTAB <> "20" And item.CODTAB <> "21" And item.CODTAB <> "23" And item.CODTAB <> "83" Then
                        ' Type 10 is written only when its check returned a positive value. A zero
                        ' result neither writes nor deletes existing type-10 rows.
                        If ItemMensal > 0 Then
                            ' NatRubr 5501 skips types 10 and 12 but not 11. Unlike the exclusion
                            ' list above, it leaves existing rows for those types in place.
                            If item.NatRubr <> 5501 Then
                                ' The six codes are fetched once, before the save loop, so both
                                ' passes write the same NatRubr, CP, CPRP, IRRF and PisPasep
                                ' values. Only codIncFGTS changes between passes.
                                Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 10)
                                Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 10)
                                Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 10)
                                Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 10)
                                Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 10)
                                Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 10)
                                ' Ok becomes True only after a successful save whose FGTS code
                                ' needs no second row. A failed save leaves the method instead of
                                ' the loop.
                                Dim Ok As Boolean = False
                                ' The loop runs at most twice. The first pass saves the computed
                                ' codes. For item codes below 500 whose FGTS code is not "00", a
                                ' second pass saves the same codes again with FGTS set to "00".
                                ' The loop then ends because the code is now "00".
                                While Ok = False
                                    ' The lookup is repeated on every pass, so the second pass
                                    ' sees any row the first pass inserted. When several rows
                                    ' exist for the type and item, the row returned here decides
                                    ' whether the pass inserts or updates.
                                    Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(10, item.CODVENDES)
                                    If ItemExistente Is Nothing Then
                                        ' A new row gets the type, item code and establishment
                                        ' code in addition to the six computed codes and the union
                                        ' code.
                                        achou = (New ItemeSocialBusiness).Insert(10, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        ' A row with a different FGTS code is never overwritten. A
                                        ' new row is inserted beside it instead, so one item and
                                        ' calculation type can hold several rows that differ only
                                        ' in FGTS code. This is how the "00" pass adds its own row
                                        ' rather than replacing the first one.
                                        If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                            achou = (New ItemeSocialBusiness).Insert(10, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                        Else
                                            ' Update is given only the row ID to find the row. It
                                            ' does not receive the calculation type, the item code
                                            ' or the establishment code.
                                            achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                        End If
                                    End If
                                    ' A failed save stops the whole run. Rows already written for
                                    ' earlier items and types stay in place, and the table is not
                                    ' cleared as it is after the final check.
                                    If achou = False Then
                                        ' The message does not name the item or calculation type
                                        ' that failed.
                                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                        Return False
                                    Else
                                        ' For example, item 300 computed with "11" gets one row
                                        ' with "11" and a second row with "00". Item 300 computed
                                        ' with "00", or item 600 with any code, gets a single row.
                                        If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                            ' codIncFGTS is declared As Object, so this assignment
                                            ' and the "00" comparisons are resolved at run time.
                                            ' After this assignment the test above is False on the
                                            ' next pass, which limits each type to two saves.
                                            codIncFGTS = "00"
                                        Else
                                            Ok = True
                                        End If

                                    End If
                                End While
                            End If
                        End If
                        ' Type 11 has no NatRubr 5501 exception, so an item with that nature still
                        ' gets type-11 rows. The block follows the same two-pass pattern as type
                        ' 10.
                        If ItemMensal1 > 0 Then
                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 11)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 11)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 11)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 11)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 11)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 11)
                            Dim ok As Boolean = False
                            ' As for type 10, the loop inserts when no row exists or when the
                            ' found row has another FGTS code. Otherwise it updates the found row,
                            ' and item codes below 500 then get a second pass with "00".
                            While ok = False
                                Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(11, item.CODVENDES)
                                If ItemExistente Is Nothing Then
                                    achou = (New ItemeSocialBusiness).Insert(11, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                Else
                                    If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                        achou = (New ItemeSocialBusiness).Insert(11, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                    End If
                                End If

                                If achou = False Then
                                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                    Return False
                                Else
                                    ' Example: item 499 computed with FGTS "11" gets two type-11
                                    ' rows. Item 500 gets one, because the test is strictly below
                                    ' 500.
                                    If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                        codIncFGTS = "00"
                                    Else
                                        ok = True
                                    End If

                                End If
                            End While
                        End If
                        ' Type 12 repeats the type-10 rules, including the 5501 exception and the
                        ' two-pass FGTS save.
                        If ItemMensal2 > 0 Then
                            If item.NatRubr <> 5501 Then
                                Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 12)
                                Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 12)
                                Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 12)
                                Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 12)
                                Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 12)
                                Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 12)
                                Dim ok As Boolean = False
                                While ok = False
                                    Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(12, item.CODVENDES)
                                    If ItemExistente Is Nothing Then
                                        achou = (New ItemeSocialBusiness).Insert(12, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                            achou = (New ItemeSocialBusiness).Insert(12, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                        Else
                                            achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                        End If
                                    End If

                                    If achou = False Then
                                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                        Return False
                                    Else
                                        If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                            codIncFGTS = "00"
                                        Else
                                            ok = True
                                        End If

                                    End If
                                End While
                            End If
                        End If


                    Else

                        ' The extra condition is appended to the deletion query, so only types 10,
                        ' 11 and 12 are removed. Rows of other types for the same item stay.
                        Dim ItemE = (New ItemeSocialBusiness).VerificaItemeSocialDeletar(item.CODVENDES, "AND ( IDTipoCalculo = 10 OR IDTipoCalculo = 11 OR IDTipoCalculo = 12 )")
                        ' Each matching row is deleted by its ID. A failed delete does not stop
                        ' the run, because achou is not tested inside this loop.
                        For Each emp In ItemE
                            achou = (New ItemeSocialBusiness).Delete(emp.ID)
                        Next

                    End If
                    ' Only the exact value "N" turns the 13th types off; any other value keeps
                    ' them. Turning them off deletes the existing rows for types 20, 21 and 22.
                    If item.Variavel <> "N" Then
                        ' Within the Variavel test, each 13th type is written only when its own
                        ' check is positive. A zero result leaves existing rows of that type
                        ' untouched instead of deleting them.
                        If Item13 > 0 Then

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 20)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 20)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 20)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 20)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 20)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 20)
                            Dim Ok As Boolean = False
                            While Ok = False
                                ' Types 20 to 22 and the termination types are looked up through
                                ' VerificaItemeSocial_13Salario. Monthly and vacation types use
                                ' VerificaItemeSocial.
                                Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial_13Salario(20, item.CODVENDES)
                                If ItemExistente Is Nothing Then
                                    achou = (New ItemeSocialBusiness).Insert(20, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                Else
                                    If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                        achou = (New ItemeSocialBusiness).Insert(20, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                    End If
                                End If

                                If achou = False Then
                                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                    Return False
                                Else
                                    ' Same second-pass rule as the monthly types: item codes below
                                    ' 500 get an extra "00" FGTS row for type 20.
                                    If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                        codIncFGTS = "00"
                                    Else
                                        Ok = True
                                    End If

                                End If
                            End While
                        End If
                        'PARA PARCELA ÚNICA 21
                        If Item132 > 0 Then

                            ' The codes are looked up for type 21 even when the single-installment
                            ' rule, through the type-20 check, decided that this block runs.
                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 21)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 21)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 21)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 21)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 21)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 21)
                            Dim Ok As Boolean = False
                            While Ok = False
                                ' The type-21 row is found through the 13th-salary lookup, like
                                ' types 20 and 22.
                                Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial_13Salario(21, item.CODVENDES)
                                If ItemExistente Is Nothing Then
                                    achou = (New ItemeSocialBusiness).Insert(21, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                Else
                                    If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                        achou = (New ItemeSocialBusiness).Insert(21, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                    End If
                                End If
                                If achou = False Then
                                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                    Return False
                                Else
                                    If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                        codIncFGTS = "00"
                                    Else
                                        Ok = True
                                    End If

                                End If
                            End While
                        End If
                        ' Type 22 follows the same two-pass save as types 20 and 21, with its own
                        ' check deciding whether it runs.
                        If Item133 > 0 Then

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 22)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 22)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 22)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 22)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 22)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 22)
                            Dim Ok As Boolean = False
                            While Ok = False
                                Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial_13Salario(22, item.CODVENDES)
                                If ItemExistente Is Nothing Then
                                    achou = (New ItemeSocialBusiness).Insert(22, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                Else
                                    If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                        achou = (New ItemeSocialBusiness).Insert(22, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                    End If
                                End If



                                If achou = False Then
                                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                    Return False
                                Else
                                    If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                        codIncFGTS = "00"
                                    Else
                                        Ok = True
                                    End If

                                End If
                            End While
                        End If

                    Else

                        ' This removes only the 13th types, so the item's monthly, termination and
                        ' vacation rows are kept.
                        Dim ItemE = (New ItemeSocialBusiness).VerificaItemeSocialDeletar(item.CODVENDES, "AND ( IDTipoCalculo = 20 OR IDTipoCalculo = 21 OR IDTipoCalculo = 22 )")
                        ' As in the monthly branch, each row is deleted by ID and failures are not
                        ' checked.
                        For Each emp In ItemE
                            achou = (New ItemeSocialBusiness).Delete(emp.ID)
                        Next



                    End If

                    ' Only the exact text "Não" turns termination off, which deletes the existing
                    ' rows for types 30 and 31.
                    If item.Rescisao <> "Não" Then
                        ' Type 30 is written only when the rescission check for 30 is positive. A
                        ' zero result leaves existing type-30 rows in place.
                        If objItemRes > 0 Then
                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 30)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 30)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 30)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 30)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 30)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 30)
                            Dim Ok As Boolean = False
                            While Ok = False
                                ' Termination rows are looked up with the 13th-salary method and
                                ' type 30, not with VerificaItemeSocial.
                                Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial_13Salario(30, item.CODVENDES)
                                If ItemExistente Is Nothing Then
                                    achou = (New ItemeSocialBusiness).Insert(30, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                Else
                                    If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                        achou = (New ItemeSocialBusiness).Insert(30, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)

                                    Else
                                        achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                    End If
                                End If

                                If achou = False Then
                                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                    Return False
                                Else
                                    If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                        codIncFGTS = "00"
                                    Else
                                        Ok = True
                                    End If

                                End If
                            End While

                        End If

                        ' Type 31 uses the rescission check with 31 and the same two-pass save as
                        ' type 30.
                        If objItemRes13 > 0 Then
                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 31)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 31)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 31)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 31)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 31)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 31)

                            Dim Ok As Boolean = False
                            While Ok = False
                                Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial_13Salario(31, item.CODVENDES)
                                If ItemExistente Is Nothing Then
                                    achou = (New ItemeSocialBusiness).Insert(31, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                Else
                                    If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                        achou = (New ItemeSocialBusiness).Insert(31, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                    End If

                                End If
                                If achou = False Then
                                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                    Return False
                                Else
                                    If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                        codIncFGTS = "00"
                                    Else
                                        Ok = True
                                    End If

                                End If
                            End While

                        End If

                    Else

                        ' This removes only types 30 and 31.
                        Dim ItemE = (New ItemeSocialBusiness).VerificaItemeSocialDeletar(item.CODVENDES, "AND ( IDTipoCalculo = 30 OR IDTipoCalculo = 31 )")
                        ' Deleting only by ID, one row at a time. The results are not tested, so a
                        ' partial deletion still lets the run continue.
                        For Each emp In ItemE
                            achou = (New ItemeSocialBusiness).Delete(emp.ID)
                        Next


                    End If
                    ' Only "N" turns vacation off, which deletes the existing type 40 rows.
                    If item.VariavelFerias <> "N" Then

                        ' Type 40 is written only when the vacation check is positive. A zero
                        ' result leaves existing type-40 rows untouched.
                        If ItemFerias > 0 Then

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 40)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 40)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 40)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 40)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 40)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 40)
                            Dim Ok As Boolean = False
                            While Ok = False
                                ' Unlike the 13th and termination types, vacation rows use the
                                ' same lookup as the monthly types.
                                Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(40, item.CODVENDES)
                                If ItemExistente Is Nothing Then
                                    achou = (New ItemeSocialBusiness).Insert(40, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                Else
                                    If ItemExistente.CodIncFGTS <> codIncFGTS Then
                                        achou = (New ItemeSocialBusiness).Insert(40, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                                    Else
                                        achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                                    End If
                                End If

                                If achou = False Then
                                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                    Return False
                                Else
                                    ' Item codes below 500 get the second "00" FGTS row for
                                    ' vacation too.
                                    If item.CODVENDES < 500 And codIncFGTS <> "00" Then
                                        codIncFGTS = "00"
                                    Else
                                        Ok = True
                                    End If

                                End If
                            End While


                        End If

                    Else
                        ' This removes only type 40.
                        Dim ItemE = (New ItemeSocialBusiness).VerificaItemeSocialDeletar(item.CODVENDES, "AND IDTipoCalculo = 40 ")
                        ' Removing type 40 leaves the monthly, 13th and termination rows of the
                        ' same item in place.
                        For Each emp In ItemE
                            achou = (New ItemeSocialBusiness).Delete(emp.ID)
                        Next

                    End If
                    ' Only item codes 2000 to 2003 are written for this calculation. They are
                    ' stored under type 0 with codes looked up for type 0, and there is no second
                    ' FGTS "00" row.
                    If CalculoAutonomo > 0 Then
                        ' An item outside 2000 to 2003 gets nothing from this block, even when
                        ' CalculoAutonomo is positive. Because the flag is the same for every
                        ' item, each of these four codes that is present in itemList is written
                        ' when the loop reaches it.
                        If item.CODVENDES = 2000 Or item.CODVENDES = 2001 Or item.CODVENDES = 2002 Or item.CODVENDES = 2003 Then
                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 0)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 0)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 0)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 0)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 0)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 0)
                            ' With no retry loop, this block inserts at most one row per item and
                            ' run. An existing type-0 row is updated in place.
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(0, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            ' A failed save in the fixed-code blocks stops the whole run, exactly
                            ' as in the per-type blocks.
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If

                    ' CalculoFGTS is also part of the entry condition, so when it is nonzero every
                    ' item reaches this test, but only item 1013 passes it.
                    If CalculoFGTS > 0 Then
                        ' Only item 1013 is written here. Unlike the per-type blocks above, there
                        ' is no retry loop.
                        If item.CODVENDES = 1013 Then

                            ' The existing row is looked up under type 0, but a new row is written
                            ' under the type returned here. The codes themselves are still looked
                            ' up for type 0.
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculo

                            ' The codes for item 1013 are looked up for type 0, even though a new
                            ' row may be stored under IDTipoCalculo.
                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 0)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 0)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 0)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 0)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 0)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 0)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            ' A found row is updated with the type-0 codes whatever type it was
                            ' stored under.
                            If ItemExistente Is Nothing Then
                                ' An update leaves the row's existing type as it is. Only a new
                                ' row takes the type returned above.
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            ' Same failure handling as the other fixed-code blocks: a message box,
                            ' then False.
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If
                    If CalculoFGTS13 > 0 Then
                        ' Only item 1014 is written here, under the type returned by
                        ' VerificaIdTipoCalculo_13.
                        If item.CODVENDES = 1014 Then
                            ' Same layout as the item 1013 block, with the type taken from the
                            ' 13th variant of the type lookup and the codes still looked up for
                            ' type 0.
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculo_13

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, 0)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, 0)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, 0)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, 0)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, 0)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, 0)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If
                    ' Only item 1015 is written for the retired calculation. The block runs only
                    ' if one of the flags in the entry condition is also nonzero.
                    If CalculoApose > 0 Then
                        If item.CODVENDES = 1015 Then
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculoAposentado

                            ' The codes are looked up for the type returned above, while the
                            ' existing row is still looked up under type 0. The blocks for items
                            ' 1016 to 1020 follow the same pattern.
                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, IDTipoCalculo)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, IDTipoCalculo)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, IDTipoCalculo)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If
                    ' Only item 1016 is written for the retired 13th calculation, with its type
                    ' from VerificaIdTipoCalculoAposentado13.
                    If CalculoApose13 > 0 Then
                        If item.CODVENDES = 1016 Then
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculoAposentado13

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, IDTipoCalculo)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, IDTipoCalculo)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, IDTipoCalculo)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If
                    ' Only item 1017 is written for the Molestia calculation, with its type from
                    ' VerificaIdTipoCalculoMolestia.
                    If CalculoMolestia > 0 Then
                        If item.CODVENDES = 1017 Then
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculoMolestia

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, IDTipoCalculo)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, IDTipoCalculo)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, IDTipoCalculo)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If
                    ' Only item 1018 is written for the Molestia 13th calculation, with its type
                    ' from VerificaIdTipoCalculoMolestia13.
                    If CalculoMolestia13 > 0 Then
                        If item.CODVENDES = 1018 Then
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculoMolestia13

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, IDTipoCalculo)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, IDTipoCalculo)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, IDTipoCalculo)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If
                    ' Only item 1019 is written for the discount calculation, with its type from
                    ' VerificaIdTipoCalculoDescontoSimp.
                    If CalculoDesconto > 0 Then
                        If item.CODVENDES = 1019 Then
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculoDescontoSimp

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, IDTipoCalculo)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, IDTipoCalculo)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, IDTipoCalculo)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If
                    ' Only item 1020 is written for the discount 13th calculation. This is the
                    ' last block for the item before the loop moves to the next one.
                    If CalculoDesconto13 > 0 Then
                        If item.CODVENDES = 1020 Then
                            Dim IDTipoCalculo As Integer = (New ItemBusiness).VerificaIdTipoCalculoDescontoSimp13

                            Dim NatRubr As Object = ItemESocial_NatRubr(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCP As Object = ItemESocial_codIncCP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncCPRP As Object = ItemESocial_codIncCPRP(item.CODVENDES, IDTipoCalculo)
                            Dim codIncIRRF As Object = ItemESocial_codIncIRRF(item.CODVENDES, IDTipoCalculo)
                            Dim codIncFGTS As Object = ItemESocial_codIncFGTS(item.CODVENDES, IDTipoCalculo)
                            Dim codIncPisPasep As Object = ItemESocial_codIncPisPasep(item.CODVENDES, IDTipoCalculo)
                            Dim ItemExistente As ItemeSocial = (New ItemeSocialBusiness).VerificaItemeSocial(0, item.CODVENDES)
                            If ItemExistente Is Nothing Then
                                achou = (New ItemeSocialBusiness).Insert(IDTipoCalculo, item.CODVENDES, NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, CodEstab)
                            Else
                                achou = (New ItemeSocialBusiness).Update(NatRubr, codIncCP, codIncCPRP, codIncIRRF, codIncFGTS, CodincSIND, codIncPisPasep, ItemExistente.ID)
                            End If
                            If achou = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical, "ItemESocial_Alimenta")
                                Return False
                            End If
                        End If
                    End If

                End If

            Next

            ' Final check. If the first list is empty, the month has no calculation, so the method
            ' reports and returns False. If both lists have rows, it reports the missing columns,
            ' clears the whole table and returns False. If only the first list has rows, the run
            ' succeeds.
            Dim itensESocial = (New ItemBusiness).ListItemESocialError(True)
            ' The True list decides whether any calculated item exists. The rows of the False list
            ' are the ones filtered below for empty columns.
            Dim itensSemIncidencia = (New ItemBusiness).ListItemESocialError(False)
            ' An empty first list ends with the no-calculation report, whatever the second list
            ' holds.
            If itensESocial.Count <> 0 Then
                ' Any row in the second list triggers the report and the clear. If no row has an
                ' empty value in the five columns tested, the report holds only the header and the
                ' closing line, and the table is still cleared.
                If itensSemIncidencia.Count > 0 Then

                    ' The header built at the start is replaced here, not extended.
                    msg = "ATENÇÃO - OS SEGUINTES ITENS ESTÃO FALTANDO INFORMAÇÕES" & vbCrLf & "APRESENTE ESTE RELATÓRIO PARA O SUPORTE DA VELTRIX!" & vbCrLf

                    ' A row missing several columns is listed once for each missing column.
                    Dim semCodIncCP As List(Of ItemeSocial) = itensSemIncidencia.Where(Function(x) x.CodIncCP = "").ToList
                    ' Each list filters the same rows for a different column. The report lists the
                    ' columns in this order: CP, CPRP, IRRF, FGTS, PisPasep.
                    Dim semCodIncCPRP As List(Of ItemeSocial) = itensSemIncidencia.Where(Function(x) x.CodIncCPRP = "").ToList
                    Dim semCodIncIRRF As List(Of ItemeSocial) = itensSemIncidencia.Where(Function(x) x.CodIncIRRF = "").ToList
                    Dim semCodIncFGTS As List(Of ItemeSocial) = itensSemIncidencia.Where(Function(x) x.CodIncFGTS = "").ToList
                    Dim semCodIncPisPasep As List(Of ItemeSocial) = itensSemIncidencia.Where(Function(x) x.CodIncPisPasep = "").ToList
                    ' Example: one row for item 5 with CodIncCP and CodIncFGTS both empty adds two
                    ' lines. One appears in the CodIncCP section and one in the CodIncFGTS
                    ' section, with any CPRP and IRRF lines between them.
                    If semCodIncCP.Count > 0 Then
                        For Each emp In semCodIncCP
                            msg = msg & vbCrLf & "O item " & emp.CodVendes & " está sem informação na coluna CodIncCP da tabela ItemESocial."
                        Next
                    End If
                    If semCodIncCPRP.Count > 0 Then
                        For Each emp In semCodIncCPRP
                            msg = msg & vbCrLf & "O item " & emp.CodVendes & " está sem informação na coluna CodIncCPRP da tabela ItemESocial."
                        Next
                    End If
                    If semCodIncIRRF.Count > 0 Then
                        For Each emp In semCodIncIRRF
                            msg = msg & vbCrLf & "O item " & emp.CodVendes & " está sem informação na coluna CodIncIRRF da tabela ItemESocial."
                        Next
                    End If
                    If semCodIncFGTS.Count > 0 Then
                        For Each emp In semCodIncFGTS
                            msg = msg & vbCrLf & "O item " & emp.CodVendes & " está sem informação na coluna CodIncFGTS da tabela ItemESocial."
                        Next
                    End If
                    If semCodIncPisPasep.Count > 0 Then
                        For Each emp In semCodIncPisPasep
                            msg = msg & vbCrLf & "O item " & emp.CodVendes & " está sem informação na coluna CodIncPisPasep da tabela ItemESocial."
                        Next
                    End If
                    ' The closing line is added once, after every column section.
                    msg = msg & vbCrLf & vbCrLf & "Para Controle, favor SALVAR este Relatório antes de FECHAR! "
                    RelatorioInconsistencia(msg)
                    ' This clears every row written during this run as well, so the next run
                    ' starts from an empty table.
                    achou = (New ItemeSocialBusiness).DeleteTodos(False)
                    Return False

                End If
            Else

                ' The month and year come from [Shared], the same competence used for the
                ' single-installment check.
                msg = "----ATENÇÃO----" & vbCrLf & vbCrLf & "Não existe Cálculo na competência " & [Shared].Mes & "/" & [Shared].Ano & vbCrLf & "É necessário existir Item calculado para gerar o e-Social."

                ' This path returns False without clearing the table, so rows written earlier in
                ' this run stay.
                RelatorioInconsistencia(msg)
                Return False
            End If

            ' Reached only when the first final list has rows and the second list is empty.
            Return True
        Catch ex As Exception
            ' Only the exception message is shown, without the item or calculation type being
            ' processed when it was thrown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ItemESocial_Alimenta")
            Return False
        End Try
    End Function



End Class

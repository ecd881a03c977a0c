' Builds the yearly financial-record rows for self-employed workers over the year range in AnIni
' and AnFim, for the form to display or print. GeraAut asks FichaFinanceiraBusiness for every code
' and year pair in range, then fetches the detail records for each pair. For each detail record it
' emits three rows in a fixed order: remuneration (item 1), INSS (item 1001) and IRRF (item 1002),
' each with twelve monthly values. Rows are filled in the shared fichaFinanceira field, appended
' to fichaList, and moved in batches into fichaListTotal, which is the list returned. Months whose
' checkbox is Unchecked are zeroed in every row, and any exception stops the run with a message
' box and a Nothing result.
Imports Business
Imports Business.Helper

Partial Public Class FichaFinanceiraForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the fichaListTotal field itself rather than a copy, so every call hands back the
    ''' same list object, and a later call clears and refills a list the caller may still hold.
    ''' There is no As clause, so the declared return type is Object and callers must cast. On
    ''' failure the result is Nothing rather than an empty list.
    ''' </summary>
    Public Function GeraAut()

        ' A single Try covers the whole build, so one failing lookup for any worker discards the
        ' entire result instead of skipping only that worker.
        Try

            ' Clearing empties the previous list object for any code still holding a reference to
            ' it; the field is then replaced by the fresh lookup result below.
            contarTodos.Clear()

            ' Both lists are emptied first so rows from an earlier run cannot carry into this one.
            ' fichaList must start empty because its whole contents are appended to the total
            ' after each outer pass.
            fichaList.Clear()
            fichaListTotal.Clear()

            ' DoEvents processes pending window messages so the form can repaint while the
            ' database calls run. Any handler it triggers runs in the middle of this method and
            ' sees the shared lists partly built.
            Application.DoEvents()
            ' Each element supplies a Codigo and an Ano, one pair per pass of the loop below. An
            ' empty result skips the loop and returns an empty fichaListTotal.
            contarTodos = New FichaFinanceiraBusiness().VerificaTodosAutonomo(AnIni, AnFim)

            ' Rows for a pair are gathered in fichaList and moved to fichaListTotal only at the
            ' end of the pass. Output order therefore follows the order of this lookup, then the
            ' order of detail records within each pair.
            For Each Descritor In contarTodos

                ' Runs once per pair before its detail lookup, so the UI is serviced even for a
                ' pair that has no detail records.
                Application.DoEvents()

                Dim verificaList As New List(Of Business.FichaFinanceira)
                ' Fetches the detail records for one worker code and year. Each record supplies
                ' the identity, document, date and section fields copied into all three of its
                ' rows.
                verificaList = New FichaFinanceiraBusiness().VerificaAutonomo(Descritor.Codigo, Descritor.Ano)

                ' When there are no detail records nothing is built for this pair, but the
                ' AddRange after this block still runs and simply adds nothing.
                If verificaList.Count > 0 Then

                    ' Each detail record yields three rows, so a pair with n records yields 3n
                    ' rows; for example, 2 records give 6 rows in fichaList.
                    For Each Descri In verificaList

                        ' Together with the calls before each Add, DoEvents runs four times per
                        ' detail record.
                        Application.DoEvents()
                        ' The Dim with an initializer runs again on every pass, so mes is 1 when
                        ' each record's rows are built. It feeds both Mes and the
                        ' section-description lookup.
                        Dim mes As Integer = 1

                        ' Every row gets IDTipoCalculo 10 and the label Folha Mensal, whichever of
                        ' the three items it carries.
                        fichaFinanceira.IDTipoCalculo = 10
                        fichaFinanceira.DescricaoTipocalculo = "Folha Mensal"
                        fichaFinanceira.Codigo = Descri.Codigo
                        fichaFinanceira.Digito = Descri.Digito
                        fichaFinanceira.Nome = Descri.Nome
                        fichaFinanceira.PIS = Descri.PIS
                        fichaFinanceira.CPF = Descri.CPF
                        fichaFinanceira.RG = Descri.RG
                        fichaFinanceira.Ano = Descri.Ano
                        ' DescricaoExercicio comes from the two combo boxes' text rather than from
                        ' AnIni and AnFim. For combo texts A and B it reads "A a B".
                        fichaFinanceira.DescricaoExercicio = exercicioInicialComboBox.Text & " a " & exercicioFinalComboBox.Text
                        fichaFinanceira.Mes = mes
                        ' CARTEIRA is built from two optional parts: the number (or an empty
                        ' string when it is Nothing), then "-" plus the series when present. With
                        ' number 123 and series 45 the result is "123-45"; with only the series it
                        ' is "-45"; with neither it stays "".
                        If Not IsNothing(Descri.NROPROF) Then
                            fichaFinanceira.CARTEIRA = Descri.NROPROF
                        Else
                            fichaFinanceira.CARTEIRA = ""
                        End If

                        If Not IsNothing(Descri.SERIEPROF) Then
                            fichaFinanceira.CARTEIRA = fichaFinanceira.CARTEIRA & "-" & Descri.SERIEPROF
                        End If

                        ' CTPS is written only when CARTEIRA is non-empty, so when both parts are
                        ' Nothing CTPS keeps whatever the row object already holds.
                        If fichaFinanceira.CARTEIRA <> "" Then
                            fichaFinanceira.CTPS = fichaFinanceira.CARTEIRA
                        End If

                        fichaFinanceira.Jornada = Descri.Jornada
                        fichaFinanceira.DataNascimento = Descri.DataNascimento
                        fichaFinanceira.DataAdmissao = Descri.DataAdmissao
                        fichaFinanceira.DataDemissao = Descri.DataDemissao
                        ' The function code and description are fixed to AUT and AUTÔNOMO for
                        ' every row here rather than read from the detail record.
                        fichaFinanceira.CGFUNCAO = "AUT"
                        fichaFinanceira.FUNCDESCR = "AUTÔNOMO"
                        fichaFinanceira.SECAO = Descri.SECAO
                        ' MyDescricaoSecao is declared here and reassigned by the INSS and IRRF
                        ' rows, so this declaration must stay before them. The description depends
                        ' on section, year and month, and with mes at 1 the three lookups for one
                        ' record get identical arguments.
                        Dim MyDescricaoSecao = New SecaoBusiness().GetSecaoDescricao(Descri.SECAO, Descri.Ano, fichaFinanceira.Mes)

                        fichaFinanceira.DescricaoSecao = MyDescricaoSecao
                        fichaFinanceira.Item = 1
                        ' A two-argument If returns its first operand unless that is Nothing, and
                        ' a concatenation of literals never is. DescricaoItem is therefore always
                        ' "1000 - REMUNERAÇÃO" here, whatever Item holds.
                        fichaFinanceira.DescricaoItem = If("1000" & " - " & "REMUNERAÇÃO", "")

                        ' The third argument selects which computed item the lookup returns:
                        ' RENDIMENTO here, INSS and IRRF in the later rows. If the lookup returned
                        ' Nothing, reading ValorJan would throw and the Catch would end the whole
                        ' run.
                        Dim buscaItem = New FichaFinanceiraBusiness().VerificaItemCalculoAutonomo(Descri.Codigo, Descri.Ano, "RENDIMENTO")

                        ' Only the twelve monthly values are copied from the lookup; no other
                        ' member of buscaItem is read.
                        fichaFinanceira.ValorJan = buscaItem.ValorJan
                        fichaFinanceira.ValorFev = buscaItem.ValorFev
                        fichaFinanceira.ValorMar = buscaItem.ValorMar
                        fichaFinanceira.ValorAbr = buscaItem.ValorAbr
                        fichaFinanceira.ValorMai = buscaItem.ValorMai
                        fichaFinanceira.ValorJun = buscaItem.ValorJun
                        fichaFinanceira.ValorJul = buscaItem.ValorJul
                        fichaFinanceira.ValorAgo = buscaItem.ValorAgo
                        fichaFinanceira.ValorSet = buscaItem.ValorSet
                        fichaFinanceira.ValorOut = buscaItem.ValorOut
                        fichaFinanceira.ValorNov = buscaItem.ValorNov
                        fichaFinanceira.ValorDez = buscaItem.ValorDez

                        ' Hours are set to zero for these rows in every month, checked months
                        ' included.
                        fichaFinanceira.HorasJan = 0
                        fichaFinanceira.HorasFev = 0
                        fichaFinanceira.HorasMar = 0
                        fichaFinanceira.HorasAbr = 0
                        fichaFinanceira.HorasMai = 0
                        fichaFinanceira.HorasJun = 0
                        fichaFinanceira.HorasJul = 0
                        fichaFinanceira.HorasAgo = 0
                        fichaFinanceira.HorasSet = 0
                        fichaFinanceira.HorasOut = 0
                        fichaFinanceira.HorasNov = 0
                        fichaFinanceira.HorasDez = 0


                        ' Each Unchecked month has its value, pension base, FGTS base and amount,
                        ' Pat, IRRF base and salary set to 0 after the copy above. For example, a
                        ' ValorJan of 1500.00 from the lookup becomes 0.00 when the January box is
                        ' cleared. The order matters: zeroing before the copy would let the copy
                        ' restore the value.
                        If JanCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJan = 0
                            fichaFinanceira.ValorJan = 0.00
                            fichaFinanceira.BasePrevJan = 0.00
                            fichaFinanceira.BaseFGTSJan = 0.00
                            fichaFinanceira.ValorFGTSJan = 0.00
                            fichaFinanceira.PatJan = 0.00
                            fichaFinanceira.BaseIRRFJan = 0.00
                            fichaFinanceira.SalarioJan = 0.00
                        End If

                        ' Only CheckState.Unchecked triggers the zeroing. Checked and
                        ' Indeterminate both keep the looked-up values for that month.
                        If FevCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasFev = 0
                            fichaFinanceira.ValorFev = 0.00
                            fichaFinanceira.BasePrevFev = 0.00
                            fichaFinanceira.BaseFGTSFev = 0.00
                            fichaFinanceira.ValorFGTSFev = 0.00
                            fichaFinanceira.PatFev = 0.00
                            fichaFinanceira.BaseIRRFFev = 0.00
                            fichaFinanceira.SalarioFev = 0.00
                        End If

                        ' The twelve month blocks are independent, so any mix of boxes can be
                        ' cleared. With only March and April cleared, the other ten months keep
                        ' their values.
                        If MarCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasMar = 0
                            fichaFinanceira.ValorMar = 0.00
                            fichaFinanceira.BasePrevMar = 0.00
                            fichaFinanceira.BaseFGTSMar = 0.00
                            fichaFinanceira.ValorFGTSMar = 0.00
                            fichaFinanceira.PatMar = 0.00
                            fichaFinanceira.BaseIRRFMar = 0.00
                            fichaFinanceira.SalarioMar = 0.00
                        End If

                        If AbrCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasAbr = 0
                            fichaFinanceira.ValorAbr = 0.00
                            fichaFinanceira.BasePrevAbr = 0.00
                            fichaFinanceira.BaseFGTSAbr = 0.00
                            fichaFinanceira.ValorFGTSAbr = 0.00
                            fichaFinanceira.PatAbr = 0.00
                            fichaFinanceira.BaseIRRFAbr = 0.00
                            fichaFinanceira.SalarioAbr = 0.00
                        End If

                        If MaiCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasMai = 0
                            fichaFinanceira.ValorMai = 0.00
                            fichaFinanceira.BasePrevMai = 0.00
                            fichaFinanceira.BaseFGTSMai = 0.00
                            fichaFinanceira.ValorFGTSMai = 0.00
                            fichaFinanceira.PatMai = 0.00
                            fichaFinanceira.BaseIRRFMai = 0.00
                            fichaFinanceira.SalarioMai = 0.00
                        End If

                        If JunCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJun = 0
                            fichaFinanceira.ValorJun = 0.00
                            fichaFinanceira.BasePrevJun = 0.00
                            fichaFinanceira.BaseFGTSJun = 0.00
                            fichaFinanceira.ValorFGTSJun = 0.00
                            fichaFinanceira.PatJun = 0.00
                            fichaFinanceira.BaseIRRFJun = 0.00
                            fichaFinanceira.SalarioJun = 0.00
                        End If

                        If JulCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJul = 0
                            fichaFinanceira.ValorJul = 0.00
                            fichaFinanceira.BasePrevJul = 0.00
                            fichaFinanceira.BaseFGTSJul = 0.00
                            fichaFinanceira.ValorFGTSJul = 0.00
                            fichaFinanceira.PatJul = 0.00
                            fichaFinanceira.BaseIRRFJul = 0.00
                            fichaFinanceira.SalarioJul = 0.00
                        End If

                        If AgoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasAgo = 0
                            fichaFinanceira.ValorAgo = 0.00
                            fichaFinanceira.BasePrevAgo = 0.00
                            fichaFinanceira.BaseFGTSAgo = 0.00
                            fichaFinanceira.ValorFGTSAgo = 0.00
                            fichaFinanceira.PatAgo = 0.00
                            fichaFinanceira.BaseIRRFAgo = 0.00
                            fichaFinanceira.SalarioAgo = 0.00
                        End If

                        If SetCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasSet = 0
                            fichaFinanceira.ValorSet = 0.00
                            fichaFinanceira.BasePrevSet = 0.00
                            fichaFinanceira.BaseFGTSSet = 0.00
                            fichaFinanceira.ValorFGTSSet = 0.00
                            fichaFinanceira.PatSet = 0.00
                            fichaFinanceira.BaseIRRFSet = 0.00
                            fichaFinanceira.SalarioSet = 0.00
                        End If

                        If OutCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasOut = 0
                            fichaFinanceira.ValorOut = 0.00
                            fichaFinanceira.BasePrevOut = 0.00
                            fichaFinanceira.BaseFGTSOut = 0.00
                            fichaFinanceira.ValorFGTSOut = 0.00
                            fichaFinanceira.PatOut = 0.00
                            fichaFinanceira.BaseIRRFOut = 0.00
                            fichaFinanceira.SalarioOut = 0.00
                        End If

                        If NovCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasNov = 0
                            fichaFinanceira.ValorNov = 0.00
                            fichaFinanceira.BasePrevNov = 0.00
                            fichaFinanceira.BaseFGTSNov = 0.00
                            fichaFinanceira.ValorFGTSNov = 0.00
                            fichaFinanceira.PatNov = 0.00
                            fichaFinanceira.BaseIRRFNov = 0.00
                            fichaFinanceira.SalarioNov = 0.00
                        End If

                        ' The checkbox states are read again for every row, so all three rows of a
                        ' record are zeroed in the same months as long as the boxes do not change
                        ' during a DoEvents call.
                        If DezCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasDez = 0
                            fichaFinanceira.ValorDez = 0.00
                            fichaFinanceira.BasePrevDez = 0.00
                            fichaFinanceira.BaseFGTSDez = 0.00
                            fichaFinanceira.ValorFGTSDez = 0.00
                            fichaFinanceira.PatDez = 0.00
                            fichaFinanceira.BaseIRRFDez = 0.00
                            fichaFinanceira.SalarioDez = 0.00
                        End If

                        Application.DoEvents()
                        ' The row is added by reference, so a fresh instance must be created
                        ' before the next row is filled. Without the New on the following line,
                        ' the INSS assignments would overwrite the remuneration row already in the
                        ' list.
                        fichaList.Add(fichaFinanceira)
                        ' The new instance starts the INSS row. Any field the INSS block does not
                        ' set keeps the value the FichaFinanceira constructor gives it.
                        fichaFinanceira = New Business.FichaFinanceira

                        'Aqui INSS

                        fichaFinanceira.IDTipoCalculo = 10
                        ' The INSS row repeats the identity, document, date and section
                        ' assignments of the remuneration row so it can stand on its own. Any
                        ' change to how those fields are filled must be made in all three blocks.
                        fichaFinanceira.DescricaoTipocalculo = "Folha Mensal"
                        fichaFinanceira.Codigo = Descri.Codigo
                        fichaFinanceira.Digito = Descri.Digito
                        fichaFinanceira.Nome = Descri.Nome
                        fichaFinanceira.PIS = Descri.PIS
                        fichaFinanceira.CPF = Descri.CPF
                        fichaFinanceira.RG = Descri.RG
                        fichaFinanceira.Ano = Descri.Ano
                        fichaFinanceira.DescricaoExercicio = exercicioInicialComboBox.Text & " a " & exercicioFinalComboBox.Text
                        fichaFinanceira.Mes = mes
                        If Not IsNothing(Descri.NROPROF) Then
                            fichaFinanceira.CARTEIRA = Descri.NROPROF
                        Else
                            fichaFinanceira.CARTEIRA = ""
                        End If

                        If Not IsNothing(Descri.SERIEPROF) Then
                            fichaFinanceira.CARTEIRA = fichaFinanceira.CARTEIRA & "-" & Descri.SERIEPROF
                        End If

                        ' As in the remuneration row, CTPS is left untouched when CARTEIRA is
                        ' empty, which on a fresh instance means it keeps its constructor value.
                        If fichaFinanceira.CARTEIRA <> "" Then
                            fichaFinanceira.CTPS = fichaFinanceira.CARTEIRA
                        End If

                        ' Jornada and the three dates are copied unchanged from the detail record;
                        ' no conversion happens here.
                        fichaFinanceira.Jornada = Descri.Jornada
                        fichaFinanceira.DataNascimento = Descri.DataNascimento
                        fichaFinanceira.DataAdmissao = Descri.DataAdmissao
                        fichaFinanceira.DataDemissao = Descri.DataDemissao
                        fichaFinanceira.CGFUNCAO = "AUT"
                        fichaFinanceira.FUNCDESCR = "AUTÔNOMO"
                        fichaFinanceira.SECAO = Descri.SECAO

                        ' MyDescricaoSecao was declared for the first row, so this is a plain
                        ' reassignment with the same arguments.
                        MyDescricaoSecao = New SecaoBusiness().GetSecaoDescricao(Descri.SECAO, Descri.Ano, fichaFinanceira.Mes)

                        fichaFinanceira.DescricaoSecao = MyDescricaoSecao
                        ' The item numbers put the three rows of a record in the fixed sequence 1,
                        ' 1001, 1002.
                        fichaFinanceira.Item = 1001
                        ' CStr turns 1001 into "1001", giving "1001 - INSS"; the If fallback never
                        ' applies, for the same reason as in the first row.
                        fichaFinanceira.DescricaoItem = If(CStr(fichaFinanceira.Item) & " - " & "INSS", "")

                        ' This is the same lookup as for the remuneration row, with INSS selecting
                        ' the item. A Nothing result would end the run through the Catch.
                        buscaItem = New FichaFinanceiraBusiness().VerificaItemCalculoAutonomo(Descri.Codigo, Descri.Ano, "INSS")

                        ' The INSS monthly values are copied as returned; no sign change or
                        ' rounding is applied here.
                        fichaFinanceira.ValorJan = buscaItem.ValorJan
                        fichaFinanceira.ValorFev = buscaItem.ValorFev
                        fichaFinanceira.ValorMar = buscaItem.ValorMar
                        fichaFinanceira.ValorAbr = buscaItem.ValorAbr
                        fichaFinanceira.ValorMai = buscaItem.ValorMai
                        fichaFinanceira.ValorJun = buscaItem.ValorJun
                        fichaFinanceira.ValorJul = buscaItem.ValorJul
                        fichaFinanceira.ValorAgo = buscaItem.ValorAgo
                        fichaFinanceira.ValorSet = buscaItem.ValorSet
                        fichaFinanceira.ValorOut = buscaItem.ValorOut
                        fichaFinanceira.ValorNov = buscaItem.ValorNov
                        fichaFinanceira.ValorDez = buscaItem.ValorDez

                        fichaFinanceira.HorasJan = 0
                        fichaFinanceira.HorasFev = 0
                        fichaFinanceira.HorasMar = 0
                        fichaFinanceira.HorasAbr = 0
                        fichaFinanceira.HorasMai = 0
                        fichaFinanceira.HorasJun = 0
                        fichaFinanceira.HorasJul = 0
                        fichaFinanceira.HorasAgo = 0
                        fichaFinanceira.HorasSet = 0
                        fichaFinanceira.HorasOut = 0
                        fichaFinanceira.HorasNov = 0
                        fichaFinanceira.HorasDez = 0


                        ' The INSS row is masked by the same twelve checkboxes as the remuneration
                        ' row, so a cleared month reads zero in both.
                        If JanCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJan = 0
                            fichaFinanceira.ValorJan = 0.00
                            fichaFinanceira.BasePrevJan = 0.00
                            fichaFinanceira.BaseFGTSJan = 0.00
                            fichaFinanceira.ValorFGTSJan = 0.00
                            fichaFinanceira.PatJan = 0.00
                            fichaFinanceira.BaseIRRFJan = 0.00
                            fichaFinanceira.SalarioJan = 0.00
                        End If

                        If FevCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasFev = 0
                            fichaFinanceira.ValorFev = 0.00
                            fichaFinanceira.BasePrevFev = 0.00
                            fichaFinanceira.BaseFGTSFev = 0.00
                            fichaFinanceira.ValorFGTSFev = 0.00
                            fichaFinanceira.PatFev = 0.00
                            fichaFinanceira.BaseIRRFFev = 0.00
                            fichaFinanceira.SalarioFev = 0.00
                        End If

                        If MarCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasMar = 0
                            fichaFinanceira.ValorMar = 0.00
                            fichaFinanceira.BasePrevMar = 0.00
                            fichaFinanceira.BaseFGTSMar = 0.00
                            fichaFinanceira.ValorFGTSMar = 0.00
                            fichaFinanceira.PatMar = 0.00
                            fichaFinanceira.BaseIRRFMar = 0.00
                            fichaFinanceira.SalarioMar = 0.00
                        End If

                        If AbrCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasAbr = 0
                            fichaFinanceira.ValorAbr = 0.00
                            fichaFinanceira.BasePrevAbr = 0.00
                            fichaFinanceira.BaseFGTSAbr = 0.00
                            fichaFinanceira.ValorFGTSAbr = 0.00
                            fichaFinanceira.PatAbr = 0.00
                            fichaFinanceira.BaseIRRFAbr = 0.00
                            fichaFinanceira.SalarioAbr = 0.00
                        End If

                        If MaiCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasMai = 0
                            fichaFinanceira.ValorMai = 0.00
                            fichaFinanceira.BasePrevMai = 0.00
                            fichaFinanceira.BaseFGTSMai = 0.00
                            fichaFinanceira.ValorFGTSMai = 0.00
                            fichaFinanceira.PatMai = 0.00
                            fichaFinanceira.BaseIRRFMai = 0.00
                            fichaFinanceira.SalarioMai = 0.00
                        End If

                        If JunCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJun = 0
                            fichaFinanceira.ValorJun = 0.00
                            fichaFinanceira.BasePrevJun = 0.00
                            fichaFinanceira.BaseFGTSJun = 0.00
                            fichaFinanceira.ValorFGTSJun = 0.00
                            fichaFinanceira.PatJun = 0.00
                            fichaFinanceira.BaseIRRFJun = 0.00
                            fichaFinanceira.SalarioJun = 0.00
                        End If

                        If JulCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJul = 0
                            fichaFinanceira.ValorJul = 0.00
                            fichaFinanceira.BasePrevJul = 0.00
                            fichaFinanceira.BaseFGTSJul = 0.00
                            fichaFinanceira.ValorFGTSJul = 0.00
                            fichaFinanceira.PatJul = 0.00
                            fichaFinanceira.BaseIRRFJul = 0.00
                            fichaFinanceira.SalarioJul = 0.00
                        End If

                        If AgoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasAgo = 0
                            fichaFinanceira.ValorAgo = 0.00
                            fichaFinanceira.BasePrevAgo = 0.00
                            fichaFinanceira.BaseFGTSAgo = 0.00
                            fichaFinanceira.ValorFGTSAgo = 0.00
                            fichaFinanceira.PatAgo = 0.00
                            fichaFinanceira.BaseIRRFAgo = 0.00
                            fichaFinanceira.SalarioAgo = 0.00
                        End If

                        If SetCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasSet = 0
                            fichaFinanceira.ValorSet = 0.00
                            fichaFinanceira.BasePrevSet = 0.00
                            fichaFinanceira.BaseFGTSSet = 0.00
                            fichaFinanceira.ValorFGTSSet = 0.00
                            fichaFinanceira.PatSet = 0.00
                            fichaFinanceira.BaseIRRFSet = 0.00
                            fichaFinanceira.SalarioSet = 0.00
                        End If

                        If OutCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasOut = 0
                            fichaFinanceira.ValorOut = 0.00
                            fichaFinanceira.BasePrevOut = 0.00
                            fichaFinanceira.BaseFGTSOut = 0.00
                            fichaFinanceira.ValorFGTSOut = 0.00
                            fichaFinanceira.PatOut = 0.00
                            fichaFinanceira.BaseIRRFOut = 0.00
                            fichaFinanceira.SalarioOut = 0.00
                        End If

                        If NovCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasNov = 0
                            fichaFinanceira.ValorNov = 0.00
                            fichaFinanceira.BasePrevNov = 0.00
                            fichaFinanceira.BaseFGTSNov = 0.00
                            fichaFinanceira.ValorFGTSNov = 0.00
                            fichaFinanceira.PatNov = 0.00
                            fichaFinanceira.BaseIRRFNov = 0.00
                            fichaFinanceira.SalarioNov = 0.00
                        End If

                        If DezCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasDez = 0
                            fichaFinanceira.ValorDez = 0.00
                            fichaFinanceira.BasePrevDez = 0.00
                            fichaFinanceira.BaseFGTSDez = 0.00
                            fichaFinanceira.ValorFGTSDez = 0.00
                            fichaFinanceira.PatDez = 0.00
                            fichaFinanceira.BaseIRRFDez = 0.00
                            fichaFinanceira.SalarioDez = 0.00
                        End If

                        Application.DoEvents()
                        ' Adds the INSS row by reference; the New on the next line again keeps it
                        ' safe from the IRRF assignments.
                        fichaList.Add(fichaFinanceira)
                        fichaFinanceira = New Business.FichaFinanceira

                        'Aqui IRRF

                        fichaFinanceira.IDTipoCalculo = 10
                        ' The IRRF row is the third and last for the record and is built in the
                        ' same way as the other two.
                        fichaFinanceira.DescricaoTipocalculo = "Folha Mensal"
                        fichaFinanceira.Codigo = Descri.Codigo
                        fichaFinanceira.Digito = Descri.Digito
                        fichaFinanceira.Nome = Descri.Nome
                        fichaFinanceira.PIS = Descri.PIS
                        fichaFinanceira.CPF = Descri.CPF
                        fichaFinanceira.RG = Descri.RG
                        fichaFinanceira.Ano = Descri.Ano
                        ' The combo text is read again for each row, so all rows of one run share
                        ' this description unless the text changes during a DoEvents call.
                        fichaFinanceira.DescricaoExercicio = exercicioInicialComboBox.Text & " a " & exercicioFinalComboBox.Text
                        fichaFinanceira.Mes = mes
                        If Not IsNothing(Descri.NROPROF) Then
                            fichaFinanceira.CARTEIRA = Descri.NROPROF
                        Else
                            fichaFinanceira.CARTEIRA = ""
                        End If

                        If Not IsNothing(Descri.SERIEPROF) Then
                            fichaFinanceira.CARTEIRA = fichaFinanceira.CARTEIRA & "-" & Descri.SERIEPROF
                        End If

                        If fichaFinanceira.CARTEIRA <> "" Then
                            fichaFinanceira.CTPS = fichaFinanceira.CARTEIRA
                        End If

                        fichaFinanceira.Jornada = Descri.Jornada
                        fichaFinanceira.DataNascimento = Descri.DataNascimento
                        fichaFinanceira.DataAdmissao = Descri.DataAdmissao
                        fichaFinanceira.DataDemissao = Descri.DataDemissao
                        fichaFinanceira.CGFUNCAO = "AUT"
                        fichaFinanceira.FUNCDESCR = "AUTÔNOMO"
                        fichaFinanceira.SECAO = Descri.SECAO

                        MyDescricaoSecao = New SecaoBusiness().GetSecaoDescricao(Descri.SECAO, Descri.Ano, fichaFinanceira.Mes)

                        fichaFinanceira.DescricaoSecao = MyDescricaoSecao
                        ' Item 1002 places IRRF after INSS in the record's sequence.
                        fichaFinanceira.Item = 1002
                        ' CStr of 1002 gives the description "1002 - IRRF".
                        fichaFinanceira.DescricaoItem = If(CStr(fichaFinanceira.Item) & " - " & "IRRF", "")

                        ' IRRF selects the item. The lookup runs three times per detail record,
                        ' once per row, each time through a new FichaFinanceiraBusiness.
                        buscaItem = New FichaFinanceiraBusiness().VerificaItemCalculoAutonomo(Descri.Codigo, Descri.Ano, "IRRF")

                        ' The IRRF values for all twelve months are copied as-is before the
                        ' checkbox masking.
                        fichaFinanceira.ValorJan = buscaItem.ValorJan
                        fichaFinanceira.ValorFev = buscaItem.ValorFev
                        fichaFinanceira.ValorMar = buscaItem.ValorMar
                        fichaFinanceira.ValorAbr = buscaItem.ValorAbr
                        fichaFinanceira.ValorMai = buscaItem.ValorMai
                        fichaFinanceira.ValorJun = buscaItem.ValorJun
                        fichaFinanceira.ValorJul = buscaItem.ValorJul
                        fichaFinanceira.ValorAgo = buscaItem.ValorAgo
                        fichaFinanceira.ValorSet = buscaItem.ValorSet
                        fichaFinanceira.ValorOut = buscaItem.ValorOut
                        fichaFinanceira.ValorNov = buscaItem.ValorNov
                        fichaFinanceira.ValorDez = buscaItem.ValorDez

                        fichaFinanceira.HorasJan = 0
                        fichaFinanceira.HorasFev = 0
                        fichaFinanceira.HorasMar = 0
                        fichaFinanceira.HorasAbr = 0
                        fichaFinanceira.HorasMai = 0
                        fichaFinanceira.HorasJun = 0
                        fichaFinanceira.HorasJul = 0
                        fichaFinanceira.HorasAgo = 0
                        fichaFinanceira.HorasSet = 0
                        fichaFinanceira.HorasOut = 0
                        fichaFinanceira.HorasNov = 0
                        fichaFinanceira.HorasDez = 0


                        ' The same masking applies to IRRF: with the January box cleared, all
                        ' three rows for this record carry 0.00 in January.
                        If JanCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJan = 0
                            fichaFinanceira.ValorJan = 0.00
                            fichaFinanceira.BasePrevJan = 0.00
                            fichaFinanceira.BaseFGTSJan = 0.00
                            fichaFinanceira.ValorFGTSJan = 0.00
                            fichaFinanceira.PatJan = 0.00
                            fichaFinanceira.BaseIRRFJan = 0.00
                            fichaFinanceira.SalarioJan = 0.00
                        End If

                        If FevCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasFev = 0
                            fichaFinanceira.ValorFev = 0.00
                            fichaFinanceira.BasePrevFev = 0.00
                            fichaFinanceira.BaseFGTSFev = 0.00
                            fichaFinanceira.ValorFGTSFev = 0.00
                            fichaFinanceira.PatFev = 0.00
                            fichaFinanceira.BaseIRRFFev = 0.00
                            fichaFinanceira.SalarioFev = 0.00
                        End If

                        If MarCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasMar = 0
                            fichaFinanceira.ValorMar = 0.00
                            fichaFinanceira.BasePrevMar = 0.00
                            fichaFinanceira.BaseFGTSMar = 0.00
                            fichaFinanceira.ValorFGTSMar = 0.00
                            fichaFinanceira.PatMar = 0.00
                            fichaFinanceira.BaseIRRFMar = 0.00
                            fichaFinanceira.SalarioMar = 0.00
                        End If

                        If AbrCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasAbr = 0
                            fichaFinanceira.ValorAbr = 0.00
                            fichaFinanceira.BasePrevAbr = 0.00
                            fichaFinanceira.BaseFGTSAbr = 0.00
                            fichaFinanceira.ValorFGTSAbr = 0.00
                            fichaFinanceira.PatAbr = 0.00
                            fichaFinanceira.BaseIRRFAbr = 0.00
                            fichaFinanceira.SalarioAbr = 0.00
                        End If

                        If MaiCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasMai = 0
                            fichaFinanceira.ValorMai = 0.00
                            fichaFinanceira.BasePrevMai = 0.00
                            fichaFinanceira.BaseFGTSMai = 0.00
                            fichaFinanceira.ValorFGTSMai = 0.00
                            fichaFinanceira.PatMai = 0.00
                            fichaFinanceira.BaseIRRFMai = 0.00
                            fichaFinanceira.SalarioMai = 0.00
                        End If

                        If JunCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJun = 0
                            fichaFinanceira.ValorJun = 0.00
                            fichaFinanceira.BasePrevJun = 0.00
                            fichaFinanceira.BaseFGTSJun = 0.00
                            fichaFinanceira.ValorFGTSJun = 0.00
                            fichaFinanceira.PatJun = 0.00
                            fichaFinanceira.BaseIRRFJun = 0.00
                            fichaFinanceira.SalarioJun = 0.00
                        End If

                        If JulCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasJul = 0
                            fichaFinanceira.ValorJul = 0.00
                            fichaFinanceira.BasePrevJul = 0.00
                            fichaFinanceira.BaseFGTSJul = 0.00
                            fichaFinanceira.ValorFGTSJul = 0.00
                            fichaFinanceira.PatJul = 0.00
                            fichaFinanceira.BaseIRRFJul = 0.00
                            fichaFinanceira.SalarioJul = 0.00
                        End If

                        If AgoCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasAgo = 0
                            fichaFinanceira.ValorAgo = 0.00
                            fichaFinanceira.BasePrevAgo = 0.00
                            fichaFinanceira.BaseFGTSAgo = 0.00
                            fichaFinanceira.ValorFGTSAgo = 0.00
                            fichaFinanceira.PatAgo = 0.00
                            fichaFinanceira.BaseIRRFAgo = 0.00
                            fichaFinanceira.SalarioAgo = 0.00
                        End If

                        If SetCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasSet = 0
                            fichaFinanceira.ValorSet = 0.00
                            fichaFinanceira.BasePrevSet = 0.00
                            fichaFinanceira.BaseFGTSSet = 0.00
                            fichaFinanceira.ValorFGTSSet = 0.00
                            fichaFinanceira.PatSet = 0.00
                            fichaFinanceira.BaseIRRFSet = 0.00
                            fichaFinanceira.SalarioSet = 0.00
                        End If

                        If OutCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasOut = 0
                            fichaFinanceira.ValorOut = 0.00
                            fichaFinanceira.BasePrevOut = 0.00
                            fichaFinanceira.BaseFGTSOut = 0.00
                            fichaFinanceira.ValorFGTSOut = 0.00
                            fichaFinanceira.PatOut = 0.00
                            fichaFinanceira.BaseIRRFOut = 0.00
                            fichaFinanceira.SalarioOut = 0.00
                        End If

                        If NovCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasNov = 0
                            fichaFinanceira.ValorNov = 0.00
                            fichaFinanceira.BasePrevNov = 0.00
                            fichaFinanceira.BaseFGTSNov = 0.00
                            fichaFinanceira.ValorFGTSNov = 0.00
                            fichaFinanceira.PatNov = 0.00
                            fichaFinanceira.BaseIRRFNov = 0.00
                            fichaFinanceira.SalarioNov = 0.00
                        End If

                        If DezCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            fichaFinanceira.HorasDez = 0
                            fichaFinanceira.ValorDez = 0.00
                            fichaFinanceira.BasePrevDez = 0.00
                            fichaFinanceira.BaseFGTSDez = 0.00
                            fichaFinanceira.ValorFGTSDez = 0.00
                            fichaFinanceira.PatDez = 0.00
                            fichaFinanceira.BaseIRRFDez = 0.00
                            fichaFinanceira.SalarioDez = 0.00
                        End If

                        Application.DoEvents()
                        ' After this Add, the record has contributed exactly three rows to
                        ' fichaList.
                        fichaList.Add(fichaFinanceira)
                        ' The fresh instance left in the field becomes the starting row for the
                        ' next detail record, or for the next call to GeraAut.
                        fichaFinanceira = New Business.FichaFinanceira

                        mes = mes + 1

                    Next

                End If

                ' AddRange appends fichaList's rows to fichaListTotal in order. For a pair with
                ' two records, that is remuneration, INSS and IRRF for the first record, then the
                ' same three for the second.
                fichaListTotal.AddRange(fichaList)
                ' A new list replaces fichaList for the next pair. The rows already appended stay
                ' in fichaListTotal, which holds its own references to them.
                fichaList = New List(Of Business.FichaFinanceira)

            Next

            ' Returns the shared field, which holds three rows per detail record across all pairs.
            Return fichaListTotal

        Catch
            ' Any exception from the lookups or the property assignments lands here, and the
            ' message box is the only report. Rows appended so far stay in fichaListTotal even
            ' though Nothing is returned.
            MsgBox("Erro ao gerar Funcionario!", MsgBoxStyle.Critical)
            ' Callers must treat Nothing as failure, distinct from an empty list, which means no
            ' workers were found in the range.
            Return Nothing
        End Try

    End Function

End Class

Imports DevExpress.XtraEditors.Repository
Imports Business
Imports System.IO.File
Imports DevExpress.XtraEditors
Imports System.Management
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting


Partial Public Class FichaFinanceiraForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the ledger rows for every checked calculation type over the years AnIni to AnFim and
    ''' returns them as one list. Rows are ordered by movement, then employee, then item. Sql and
    ''' SqlAf are passed unchanged to the business queries. Returns Nothing if any step throws.
    ''' </summary>
    Function GeraFun(ByVal Sql As Object, ByVal SqlAf As Object)
        ' The Catch at the end covers every query and late-bound member access below. After a
        ' failure, fichaListTotal keeps whatever rows were added before the exception, because
        ' nothing in the Catch clears it. The next call empties it again at the start.
        Try
            ' Collects the calculation-type filter built from the checked list below. An empty
            ' string means no type was checked, and it is passed to VerificaMovimento as it
            ' stands.
            Dim select2sql As String = ""
            ' Holds either an extra " AND Movto = 19" clause or nothing, and is appended by
            ' VerificaMovimento to its own filter.
            Dim Referencia As String = ""

            ' Reset at the start of every run, before any movement is read, so a selection from an
            ' earlier run does not carry over.
            vinculoSelecionados = Nothing

            ' Both flags must be off for ContarTodos to be cleared here and rebuilt per movement
            ' below. If either is checked, the employee list already in ContarTodos is kept and
            ' reused unchanged for every movement in this run.
            If afastadosCheckBox.CheckState <> CheckState.Checked Then
                If geraZeradoCheckBox.CheckState <> CheckState.Checked Then
                    ContarTodos.Clear()
                End If
            End If
            ' Both lists are fields, so they are emptied here. Without that, a second run would
            ' return the previous run's rows as well.
            fichaList.Clear()
            fichaListTotal.Clear()

            ' This work runs on the UI thread. The DoEvents calls throughout keep the form
            ' painting and responsive, which also lets other events run mid-generation.
            Application.DoEvents()

            ' Each checked entry is split at "-", and the part before the first dash is put into
            ' the filter as the type id. Checked "10-..." and "20-..." give " IdTipoCalculo = 10
            ' OR IdTipoCalculo = 20". With nothing checked the filter stays "".
            For Each a As Object In tipoCalculoCheckedListBoxControl.CheckedItems
                ' A checked entry with no dash yields its whole text as partes(0). A text like "10
                ' - Folha Mensal" yields "10 " with its trailing space, which then goes into the
                ' filter as " IdTipoCalculo = 10 ".
                Dim partes() As String = Split(a.ToString, "-")
                If select2sql = "" Then
                    select2sql = " IdTipoCalculo = " & partes(0) & ""
                Else
                    select2sql = select2sql & " OR IdTipoCalculo = " & partes(0) & ""
                End If
            Next

            ' With retroactive payments selected, only movement 19 is read. Otherwise every
            ' movement of the chosen types is read.
            If pagamentosRetroativoCheckBox.CheckState = CheckState.Checked Then
                Referencia = " AND Movto = 19"
            Else
                Referencia = ""
            End If


            ' Movements are read once for the whole year range, and everything below runs once per
            ' movement returned.
            Dim VerificaMovimento As Object = New FichaFinanceiraBusiness().VerificaMovimento(select2sql, AnIni, AnFim, Referencia)

            ' VerMov is declared Object, so IDTipoCalculo, Movto and the other members are
            ' resolved at run time. A member that the returned rows do not have raises an
            ' exception only when that line runs, and the outer Catch turns it into the error
            ' message. An empty result skips the loop, and the function returns an empty list.
            For Each VerMov As Object In VerificaMovimento
                ' Cleared per movement so the employee selection below starts afresh for each
                ' movement.
                funcionariosSelecionados = Nothing
                ' The type is captured from the movement, not the employee row, and is what the
                ' closing-status lookup receives.
                Dim TipoCalculo As Integer = VerMov.IDTipoCalculo

                If afastadosCheckBox.CheckState <> CheckState.Checked Then
                    If geraZeradoCheckBox.CheckState <> CheckState.Checked Then
                        ' Each group of calculation types reads a different year column (A12, A16,
                        ' A20), so the alias in Sqlano must match the query behind each
                        ' VerificaTodosFuncionario* call. For example, AnIni 2020 and AnFim 2022
                        ' give " A12.ANO >= 2020 And A12.ANO <= 2022", an inclusive range. For an
                        ' id outside these three groups, ContarTodos keeps what it held from the
                        ' previous movement.
                        If VerMov.IDTipoCalculo = 10 Or VerMov.IDTipoCalculo = 11 Or VerMov.IDTipoCalculo = 12 Or VerMov.IDTipoCalculo = 40 Then
                            Sqlano = " A12.ANO >= " & AnIni & " And A12.ANO <= " & AnFim & ""
                            ' Only the monthly and vacation group receives SqlAf. The 13th-salary
                            ' and termination queries are filtered by Sql alone.
                            ContarTodos = New FichaFinanceiraBusiness().VerificaTodosFuncionario(Sqlano, Sql, VerMov.Movto, VerMov.IDTipoCalculo, SqlAf)
                        End If

                        ' Uses the A16 alias. For example, AnIni 2021 and AnFim 2021 give "
                        ' A16.ANO >= 2021 And A16.ANO <= 2021", a single year.
                        If VerMov.IDTipoCalculo = 20 Or VerMov.IDTipoCalculo = 21 Or VerMov.IDTipoCalculo = 22 Then
                            Sqlano = " A16.ANO >= " & AnIni & " And A16.ANO <= " & AnFim & ""
                            ' The 13th-salary employee list replaces ContarTodos wholesale for
                            ' this movement. The selection filters below then narrow this fresh
                            ' list.
                            ContarTodos = New FichaFinanceiraBusiness().VerificaTodosFuncionario_13(Sqlano, Sql, VerMov.Movto, VerMov.IDTipoCalculo)
                        End If

                        If VerMov.IDTipoCalculo = 30 Or VerMov.IDTipoCalculo = 31 Then
                            ' Same inclusive range as the other groups, but on the A20 alias that
                            ' the termination query expects.
                            Sqlano = " A20.ANO >= " & AnIni & " And A20.ANO <= " & AnFim & ""
                            ' Termination movements load their employee list from the termination
                            ' query. The three If blocks are exclusive by id, so at most one of
                            ' them assigns ContarTodos per movement.
                            ContarTodos = New FichaFinanceiraBusiness().VerificaTodosFuncionario_REC(Sqlano, Sql, VerMov.Movto, VerMov.IDTipoCalculo)
                        End If

                    End If
                End If

                ' Both selections run after ContarTodos is loaded for this movement and before its
                ' employees are walked.
                SelecaoFuncionarios()

                ' Runs on the list SelecaoFuncionarios left, so an employee must pass both filters
                ' to stay. Both only remove entries. When ContarTodos is kept across movements,
                ' applying them again gives the same set.
                SelecaoFuncoes()


                ' cau is an entry of ContarTodos after both selections. Its Codigo, Ano and
                ' Movimento key every per-employee query below. An empty ContarTodos produces no
                ' rows for this movement.
                For Each cau In ContarTodos
                    ' A leave-reason filter applies only when the leave box is checked and a
                    ' reason is typed. Employees with no matching leave record (CountAfast returns
                    ' 0) produce no rows at all, not even a placeholder. With an empty reason
                    ' nobody is skipped.
                    If afastadosCheckBox.CheckState = CheckState.Checked Then
                        If motivoAfastamentoTextBox.Text <> "" Then
                            ' One leave-count query runs per employee and movement, keyed by
                            ' employee code and the typed reason text.
                            Dim qtdAfastamentos = New FichaFinanceiraBusiness().CountAfast(cau.Codigo, motivoAfastamentoTextBox.Text)
                            ' Any positive count keeps the employee. Only an exact zero skips
                            ' them.
                            If qtdAfastamentos = 0 Then
                                Continue For
                            End If
                        End If
                    End If

                    Application.DoEvents()

                    ' Starts empty so that a type id outside the three groups leaves Count at 0.
                    ' The employee then falls through to the placeholder branch instead of reusing
                    ' an earlier employee's rows.
                    Dim VerificaFun As New List(Of FichaFinanceira)

                    If VerMov.IDTipoCalculo = 10 Or VerMov.IDTipoCalculo = 11 Or VerMov.IDTipoCalculo = 12 Or VerMov.IDTipoCalculo = 40 Then
                        ' Each row returned here carries its own Codigo and Ano, and drives its
                        ' own item query in the loop below. Several rows for one employee produce
                        ' several sets of item rows.
                        VerificaFun = New FichaFinanceiraBusiness().VerificaFuncionario(cau.Codigo, cau.Ano, VerMov.Movto, VerMov.IDTipoCalculo)
                    End If

                    If VerMov.IDTipoCalculo = 20 Or VerMov.IDTipoCalculo = 21 Or VerMov.IDTipoCalculo = 22 Then
                        ' The 13th-salary variant of the same lookup, keyed identically by
                        ' employee code, year, movement and type.
                        VerificaFun = New FichaFinanceiraBusiness().VerificaFuncionario_13(cau.Codigo, cau.Ano, VerMov.Movto, VerMov.IDTipoCalculo)
                    End If

                    If VerMov.IDTipoCalculo = 30 Or VerMov.IDTipoCalculo = 31 Then
                        ' The termination variant. For ids 10 to 40 outside these groups, none of
                        ' the three assignments runs.
                        VerificaFun = New FichaFinanceiraBusiness().VerificaFuncionario_REC(cau.Codigo, cau.Ano, VerMov.Movto, VerMov.IDTipoCalculo)
                    End If

                    ' Decides between real item rows and the single placeholder row. A query that
                    ' returns an empty list lands in the Else branch just as an unlisted type
                    ' does.
                    If VerificaFun.Count > 0 Then

                        ' Each employee-year row is handled independently. Its items are loaded,
                        ' filtered and turned into one output row per item.
                        For Each fun As FichaFinanceira In VerificaFun

                            Application.DoEvents()

                            If VerMov.IDTipoCalculo = 10 Or VerMov.IDTipoCalculo = 11 Or VerMov.IDTipoCalculo = 12 Or VerMov.IDTipoCalculo = 40 Then
                                ' consultaCalculoList is a form field overwritten here.
                                ' VerificaFun is only filled for the three groups, so one of these
                                ' three assignments always runs inside this loop. The list
                                ' therefore never carries a previous employee's items.
                                consultaCalculoList = New FichaFinanceiraBusiness().VerificaItemCalculo(fun.Codigo, fun.Ano, VerMov.Movto, VerMov.IDTipoCalculo)
                            End If

                            If VerMov.IDTipoCalculo = 20 Or VerMov.IDTipoCalculo = 21 Or VerMov.IDTipoCalculo = 22 Then
                                ' The 13th-salary items for this employee, year and movement.
                                consultaCalculoList = New FichaFinanceiraBusiness().VerificaItemCalculo_13(fun.Codigo, fun.Ano, VerMov.Movto, VerMov.IDTipoCalculo)
                            End If

                            If VerMov.IDTipoCalculo = 30 Or VerMov.IDTipoCalculo = 31 Then
                                ' The termination items, read with the same four keys as the other
                                ' two groups.
                                consultaCalculoList = New FichaFinanceiraBusiness().VerificaItemCalculo_REC(fun.Codigo, fun.Ano, VerMov.Movto, VerMov.IDTipoCalculo)
                            End If

                            ' Runs after consultaCalculoList is loaded for this employee and year
                            ' and before its items are walked.
                            SelecaoItens()

                            ' Tot numbers the item rows of this employee-year, starting at 1. It
                            ' resets for every employee-year row, so row numbering does not run on
                            ' across employees.
                            Dim Tot As Integer = 1

                            ' One output row is built per item left after SelecaoItens. An empty
                            ' item list adds nothing for this employee-year, not even a
                            ' placeholder, because the placeholder lives only in the Else branch.
                            For Each item As FichaFinanceira In consultaCalculoList
                                ' The item description is looked up for the item's own year. An
                                ' empty description is shown as "Item excluído" further down.
                                Dim descricao = New FichaFinanceiraBusiness().GetItem(item.Item, item.Ano)
                                ' fichaFinanceira is a form-level instance, not a local. Every
                                ' field set from here on lands on the row being built, which is
                                ' added to fichaList at the end of this iteration.
                                fichaFinanceira.Descricao = descricao

                                If fun.Codigo = 230 Then
                                    Dim DI As Integer = 1
                                End If

                                ' Id-to-label table for calculation types. An id not listed leaves
                                ' DescricaoTipocalculo unset. The placeholder branch repeats the
                                ' same table, so a new type needs both.
                                fichaFinanceira.IDTipoCalculo = fun.IDTipoCalculo
                                ' The label follows the employee row's own IDTipoCalculo, while
                                ' the queries above were chosen by the movement's type. A row
                                ' whose type differs from its movement is labelled by the row.
                                If fun.IDTipoCalculo = 10 Then
                                    fichaFinanceira.DescricaoTipocalculo = "Folha Mensal"
                                ElseIf fun.IDTipoCalculo = 11 Then
                                    fichaFinanceira.DescricaoTipocalculo = "Folha Mensal - Adiantamento"
                                ElseIf fun.IDTipoCalculo = 12 Then
                                    fichaFinanceira.DescricaoTipocalculo = "Folha Mensal - Complementar"
                                ElseIf fun.IDTipoCalculo = 20 Then
                                    fichaFinanceira.DescricaoTipocalculo = "13º Salário - Adiantamento"
                                ElseIf fun.IDTipoCalculo = 21 Then
                                    fichaFinanceira.DescricaoTipocalculo = "13º Salário - Fechamento"
                                ElseIf fun.IDTipoCalculo = 22 Then
                                    fichaFinanceira.DescricaoTipocalculo = "13º Salário - Complementar"
                                ElseIf fun.IDTipoCalculo = 30 Then
                                    fichaFinanceira.DescricaoTipocalculo = "Rescisão"
                                ElseIf fun.IDTipoCalculo = 31 Then
                                    fichaFinanceira.DescricaoTipocalculo = "Rescisão - Complementar"
                                ElseIf fun.IDTipoCalculo = 40 Then
                                    fichaFinanceira.DescricaoTipocalculo = "Férias"
                                End If

                                ' Identity fields come from the employee-year row fun, not from
                                ' cau. Each output row shows the data of the row that produced it.
                                fichaFinanceira.Codigo = fun.Codigo
                                fichaFinanceira.Digito = fun.Digito
                                fichaFinanceira.Nome = fun.Nome
                                fichaFinanceira.PIS = fun.PIS
                                fichaFinanceira.CPF = fun.CPF
                                fichaFinanceira.RG = fun.RG
                                ' Ano is the year of this employee-year row, which lies within
                                ' AnIni to AnFim. It is not the range bounds.
                                fichaFinanceira.Ano = fun.Ano
                                ' The period label is taken from the two combo boxes' text, not
                                ' from AnIni and AnFim. "2020" and "2022" give "2020 a 2022".
                                fichaFinanceira.DescricaoExercicio = exercicioInicialComboBox.Text & " a " & exercicioFinalComboBox.Text
                                ' Mes is the item's position capped at 12. The first item gets 1,
                                ' the fifth gets 5, and the thirteenth and every later item get
                                ' 12. This Mes is the month passed to the admission, salary range
                                ' and section lookups below, so item 3 reads that data for March
                                ' of fun.Ano.
                                fichaFinanceira.Mes = Math.Min(Tot, 12)

                                ' CARTEIRA is number and series joined by "-". For example,
                                ' "12345" and "001" give "12345-001". With no number but a series
                                ' "001" it becomes "-001". CTPS is only set when the result is
                                ' non-empty; otherwise it keeps the fresh instance's value.
                                If Not IsNothing(fun.NROPROF) Then
                                    fichaFinanceira.CARTEIRA = fun.NROPROF
                                Else
                                    fichaFinanceira.CARTEIRA = ""
                                End If

                                If Not IsNothing(fun.SERIEPROF) Then
                                    fichaFinanceira.CARTEIRA = fichaFinanceira.CARTEIRA & "-" & fun.SERIEPROF
                                End If

                                If fichaFinanceira.CARTEIRA <> "" Then
                                    fichaFinanceira.CTPS = fichaFinanceira.CARTEIRA
                                End If

                                ' Jornada is set from the employee first. The admission lookup
                                ' below overwrites it when it finds a record, so this value only
                                ' survives when that lookup returns Nothing.
                                fichaFinanceira.Jornada = fun.Jornada
                                fichaFinanceira.DataNascimento = fun.DataNascimento

                                Application.DoEvents()

                                ' The result is typed Object and read late-bound. Nothing means no
                                ' admission record for that year and month, and the fields in the
                                ' block below then keep the fresh instance's values.
                                Dim VerifAFP As Object = New FichaFinanceiraBusiness().VerificaAFPAI07(fun.Ano, fichaFinanceira.Mes, fichaFinanceira.Codigo)
                                ' When a record exists, admission and dismissal dates, function,
                                ' commission and section data all come from it. None of them come
                                ' from fun.
                                If Not VerifAFP Is Nothing Then
                                    ' Dates are copied as returned, including a dismissal date
                                    ' that is empty for an active contract.
                                    fichaFinanceira.DataAdmissao = VerifAFP.DataAdmissao
                                    fichaFinanceira.DataDemissao = VerifAFP.DataDemissao
                                    ' This replaces the Jornada set from fun just above. The
                                    ' employee row's value is kept only when no record was found.
                                    fichaFinanceira.Jornada = VerifAFP.Jornada
                                    fichaFinanceira.CGFUNCAO = VerifAFP.CGFUNCAO
                                    fichaFinanceira.FUNCDESCR = VerifAFP.FUNCDESCR
                                    fichaFinanceira.FuncaoComissao = VerifAFP.FuncaoComissao
                                    fichaFinanceira.DescricaoFComissao = VerifAFP.DescricaoFComissao

                                    ' The salary range description is looked up for the same year
                                    ' and month Mes as the admission record. Item rows of one
                                    ' employee with different Mes values can therefore show
                                    ' different range descriptions.
                                    Dim FaixaSalarialDescricao = New FaixaSalarialBusiness().VerificaFichaFinanceira(fun.Ano, fichaFinanceira.Mes, VerifAFP.FaixaSalarial)
                                    ' The range code is always followed by a space. Code 5 with
                                    ' description "Nível A" gives "5 Nível A", and with an empty
                                    ' description it gives "5 ".
                                    fichaFinanceira.FaixaSalarial = VerifAFP.FaixaSalarial & " " & IIf(FaixaSalarialDescricao = "", "", FaixaSalarialDescricao)
                                    ' The section code comes from the admission record, and its
                                    ' description is looked up for the same year and month.
                                    fichaFinanceira.SECAO = VerifAFP.SECAO

                                    ' A section with no description for that year and month leaves
                                    ' DescricaoSecao with whatever GetSecaoDescricao returns.
                                    Dim descricaoSecao As Object = New SecaoBusiness().GetSecaoDescricao(VerifAFP.SECAO, fun.Ano, fichaFinanceira.Mes)
                                    fichaFinanceira.DescricaoSecao = descricaoSecao

                                    VerifAFP = New FichaFinanceira
                                End If

                                Application.DoEvents()

                                ' Closing status is read per year, for this employee's movement
                                ' and the calculation type of the current movement. A missing
                                ' month shows "S/Inf.". If no status record exists at all, the
                                ' twelve status fields stay at the fresh instance's values.
                                Dim VerifEncerrado As FichaFinanceira = New FichaFinanceiraBusiness().VerificaEncerrado(fun.Ano, cau.Movimento, TipoCalculo)
                                ' Nothing means no status record for that year, movement and type.
                                ' The twelve status fields are then not touched here.
                                If Not VerifEncerrado Is Nothing Then
                                    ' Each of the twelve month blocks maps Nothing to "S/Inf." and
                                    ' copies anything else as it is. A status of "" stays "", and
                                    ' only a missing value becomes "S/Inf.".
                                    If VerifEncerrado.StatusJan Is Nothing Then
                                        fichaFinanceira.StatusJan = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusJan = VerifEncerrado.StatusJan
                                    End If

                                    If VerifEncerrado.StatusFev Is Nothing Then
                                        fichaFinanceira.StatusFev = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusFev = VerifEncerrado.StatusFev
                                    End If

                                    If VerifEncerrado.StatusMar Is Nothing Then
                                        fichaFinanceira.StatusMar = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusMar = VerifEncerrado.StatusMar
                                    End If

                                    If VerifEncerrado.StatusAbr Is Nothing Then
                                        fichaFinanceira.StatusAbr = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusAbr = VerifEncerrado.StatusAbr
                                    End If

                                    If VerifEncerrado.StatusMai Is Nothing Then
                                        fichaFinanceira.StatusMai = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusMai = VerifEncerrado.StatusMai
                                    End If

                                    If VerifEncerrado.StatusJun Is Nothing Then
                                        fichaFinanceira.StatusJun = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusJun = VerifEncerrado.StatusJun
                                    End If

                                    If VerifEncerrado.StatusJul Is Nothing Then
                                        fichaFinanceira.StatusJul = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusJul = VerifEncerrado.StatusJul
                                    End If

                                    If VerifEncerrado.StatusAgo Is Nothing Then
                                        fichaFinanceira.StatusAgo = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusAgo = VerifEncerrado.StatusAgo
                                    End If

                                    If VerifEncerrado.StatusSet Is Nothing Then
                                        fichaFinanceira.StatusSet = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusSet = VerifEncerrado.StatusSet
                                    End If

                                    If VerifEncerrado.StatusOut Is Nothing Then
                                        fichaFinanceira.StatusOut = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusOut = VerifEncerrado.StatusOut
                                    End If

                                    If VerifEncerrado.StatusNov Is Nothing Then
                                        fichaFinanceira.StatusNov = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusNov = VerifEncerrado.StatusNov
                                    End If

                                    If VerifEncerrado.StatusDez Is Nothing Then
                                        fichaFinanceira.StatusDez = "S/Inf."
                                    Else
                                        fichaFinanceira.StatusDez = VerifEncerrado.StatusDez
                                    End If

                                    VerifEncerrado = New FichaFinanceira
                                End If

                                Application.DoEvents()

                                ' VerificaParcelas overrides hours for the whole year or not at
                                ' all. If it returns a row, all twelve hour fields come from it,
                                ' including months it leaves empty. Otherwise all twelve come from
                                ' the calculation item. Values always come from the item.
                                Dim parcelas As FichaFinanceira = New FichaFinanceiraBusiness().VerificaParcelas(fun.Codigo, item.Item, fun.Ano)

                                ' The Nothing test is repeated for each month but gives the same
                                ' answer for all twelve, because parcelas is read once per item
                                ' row. Hours therefore come wholly from one source.
                                If parcelas Is Nothing Then
                                    ' For example, with no parcelas row and item.HorasJan 8, the
                                    ' row shows 8 for January unless the January box is unticked
                                    ' below.
                                    fichaFinanceira.HorasJan = item.HorasJan
                                Else
                                    fichaFinanceira.HorasJan = parcelas.HorasJan
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasFev = item.HorasFev
                                Else
                                    fichaFinanceira.HorasFev = parcelas.HorasFev
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasMar = item.HorasMar
                                Else
                                    fichaFinanceira.HorasMar = parcelas.HorasMar
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasAbr = item.HorasAbr
                                Else
                                    fichaFinanceira.HorasAbr = parcelas.HorasAbr
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasMai = item.HorasMai
                                Else
                                    fichaFinanceira.HorasMai = parcelas.HorasMai
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasJun = item.HorasJun
                                Else
                                    fichaFinanceira.HorasJun = parcelas.HorasJun
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasJul = item.HorasJul
                                Else
                                    fichaFinanceira.HorasJul = parcelas.HorasJul
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasAgo = item.HorasAgo
                                Else
                                    fichaFinanceira.HorasAgo = parcelas.HorasAgo
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasSet = item.HorasSet
                                Else
                                    fichaFinanceira.HorasSet = parcelas.HorasSet
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasOut = item.HorasOut
                                Else
                                    fichaFinanceira.HorasOut = parcelas.HorasOut
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasNov = item.HorasNov
                                Else
                                    fichaFinanceira.HorasNov = parcelas.HorasNov
                                End If

                                If parcelas Is Nothing Then
                                    fichaFinanceira.HorasDez = item.HorasDez
                                Else
                                    fichaFinanceira.HorasDez = parcelas.HorasDez
                                End If

                                Application.DoEvents()

                                ' Item is the calculation item code. It also forms the visible
                                ' label built just below.
                                fichaFinanceira.Item = item.Item

                                ' Descricao was filled from GetItem at the top of this loop. An
                                ' empty result labels the row "Item excluído" instead of "code -
                                ' description".
                                If fichaFinanceira.Descricao <> "" Then
                                    ' For example, item 101 with description "Salário" gives "101
                                    ' - Salário".
                                    fichaFinanceira.DescricaoItem = item.Item & " - " & fichaFinanceira.Descricao & ""
                                Else
                                    fichaFinanceira.DescricaoItem = "Item excluído"
                                End If


                                ' The twelve monthly values are copied from the item without
                                ' change. Unticked months are zeroed further down, after all
                                ' lookups.
                                fichaFinanceira.ValorJan = item.ValorJan
                                fichaFinanceira.ValorFev = item.ValorFev
                                fichaFinanceira.ValorMar = item.ValorMar
                                fichaFinanceira.ValorAbr = item.ValorAbr
                                fichaFinanceira.ValorMai = item.ValorMai
                                fichaFinanceira.ValorJun = item.ValorJun
                                fichaFinanceira.ValorJul = item.ValorJul
                                fichaFinanceira.ValorAgo = item.ValorAgo
                                fichaFinanceira.ValorSet = item.ValorSet
                                fichaFinanceira.ValorOut = item.ValorOut
                                fichaFinanceira.ValorNov = item.ValorNov
                                fichaFinanceira.ValorDez = item.ValorDez


                                ' Bases and salaries are loaded only on request. Otherwise those
                                ' fields keep the fresh instance's values, and month clearing
                                ' below still zeroes the unticked months.
                                If basesCheckBox.CheckState = CheckState.Checked Or detalharHoraCheckBox.CheckState = CheckState.Checked Then

                                    ' The monthly and vacation group reads the monthly bases. The
                                    ' three type blocks below are exclusive by id, so at most one
                                    ' of them fills the base fields.
                                    If VerMov.IDTipoCalculo = 10 Or VerMov.IDTipoCalculo = 11 Or VerMov.IDTipoCalculo = 12 Or VerMov.IDTipoCalculo = 40 Then

                                        ' The bases are keyed by employee, year and movement, not
                                        ' by item. Every item row of that employee gets the same
                                        ' base, FGTS and salary figures. BaseIRRF is called once
                                        ' per month for each item row, so twelve calls per row.
                                        valoresFicha = New FichaFinanceiraBusiness().VerificaBaseValoresMensal(fun.Codigo, fun.Ano, VerMov.Movto)

                                        Application.DoEvents()

                                        ' Nothing means no base row. Base, FGTS and employer
                                        ' fields then keep the fresh instance's values, but the
                                        ' contractual salary block below still sets every Salario
                                        ' month.
                                        If Not valoresFicha Is Nothing Then

                                            fichaFinanceira.BasePrevJan = valoresFicha.BasePrevJan
                                            fichaFinanceira.BaseFGTSJan = valoresFicha.BaseFGTSJan
                                            fichaFinanceira.ValorFGTSJan = valoresFicha.ValorFGTSJan
                                            fichaFinanceira.PatJan = valoresFicha.PatJan
                                            ' The third argument is the month number, 1 for
                                            ' January through 12 for December. Each call sums the
                                            ' tax base for that month, independently of the other
                                            ' base fields.
                                            fichaFinanceira.BaseIRRFJan = BaseIRRF(fun.Codigo, fun.Ano, 1)
                                            fichaFinanceira.SalarioJan = valoresFicha.SalarioJan

                                            fichaFinanceira.BasePrevFev = valoresFicha.BasePrevFev
                                            fichaFinanceira.BaseFGTSFev = valoresFicha.BaseFGTSFev
                                            fichaFinanceira.ValorFGTSFev = valoresFicha.ValorFGTSFev
                                            fichaFinanceira.PatFev = valoresFicha.PatFev
                                            fichaFinanceira.BaseIRRFFev = BaseIRRF(fun.Codigo, fun.Ano, 2)
                                            fichaFinanceira.SalarioFev = valoresFicha.SalarioFev

                                            fichaFinanceira.BasePrevMar = valoresFicha.BasePrevMar
                                            fichaFinanceira.BaseFGTSMar = valoresFicha.BaseFGTSMar
                                            fichaFinanceira.ValorFGTSMar = valoresFicha.ValorFGTSMar
                                            fichaFinanceira.PatMar = valoresFicha.PatMar
                                            fichaFinanceira.BaseIRRFMar = BaseIRRF(fun.Codigo, fun.Ano, 3)
                                            fichaFinanceira.SalarioMar = valoresFicha.SalarioMar

                                            fichaFinanceira.BasePrevAbr = valoresFicha.BasePrevAbr
                                            fichaFinanceira.BaseFGTSAbr = valoresFicha.BaseFGTSAbr
                                            fichaFinanceira.ValorFGTSAbr = valoresFicha.ValorFGTSAbr
                                            fichaFinanceira.PatAbr = valoresFicha.PatAbr
                                            fichaFinanceira.BaseIRRFAbr = BaseIRRF(fun.Codigo, fun.Ano, 4)
                                            fichaFinanceira.SalarioAbr = valoresFicha.SalarioAbr

                                            fichaFinanceira.BasePrevMai = valoresFicha.BasePrevMai
                                            fichaFinanceira.BaseFGTSMai = valoresFicha.BaseFGTSMai
                                            fichaFinanceira.ValorFGTSMai = valoresFicha.ValorFGTSMai
                                            fichaFinanceira.PatMai = valoresFicha.PatMai
                                            fichaFinanceira.BaseIRRFMai = BaseIRRF(fun.Codigo, fun.Ano, 5)
                                            fichaFinanceira.SalarioMai = valoresFicha.SalarioMai

                                            fichaFinanceira.BasePrevJun = valoresFicha.BasePrevJun
                                            fichaFinanceira.BaseFGTSJun = valoresFicha.BaseFGTSJun
                                            fichaFinanceira.ValorFGTSJun = valoresFicha.ValorFGTSJun
                                            fichaFinanceira.PatJun = valoresFicha.PatJun
                                            fichaFinanceira.BaseIRRFJun = BaseIRRF(fun.Codigo, fun.Ano, 6)
                                            fichaFinanceira.SalarioJun = valoresFicha.SalarioJun

                                            fichaFinanceira.BasePrevJul = valoresFicha.BasePrevJul
                                            fichaFinanceira.BaseFGTSJul = valoresFicha.BaseFGTSJul
                                            fichaFinanceira.ValorFGTSJul = valoresFicha.ValorFGTSJul
                                            fichaFinanceira.PatJul = valoresFicha.PatJul
                                            fichaFinanceira.BaseIRRFJul = BaseIRRF(fun.Codigo, fun.Ano, 7)
                                            fichaFinanceira.SalarioJul = valoresFicha.SalarioJul

                                            fichaFinanceira.BasePrevAgo = valoresFicha.BasePrevAgo
                                            fichaFinanceira.BaseFGTSAgo = valoresFicha.BaseFGTSAgo
                                            fichaFinanceira.ValorFGTSAgo = valoresFicha.ValorFGTSAgo
                                            fichaFinanceira.PatAgo = valoresFicha.PatAgo
                                            fichaFinanceira.BaseIRRFAgo = BaseIRRF(fun.Codigo, fun.Ano, 8)
                                            fichaFinanceira.SalarioAgo = valoresFicha.SalarioAgo

                                            fichaFinanceira.BasePrevSet = valoresFicha.BasePrevSet
                                            fichaFinanceira.BaseFGTSSet = valoresFicha.BaseFGTSSet
                                            fichaFinanceira.ValorFGTSSet = valoresFicha.ValorFGTSSet
                                            fichaFinanceira.PatSet = valoresFicha.PatSet
                                            fichaFinanceira.BaseIRRFSet = BaseIRRF(fun.Codigo, fun.Ano, 9)
                                            fichaFinanceira.SalarioSet = valoresFicha.SalarioSet

                                            fichaFinanceira.BasePrevOut = valoresFicha.BasePrevOut
                                            fichaFinanceira.BaseFGTSOut = valoresFicha.BaseFGTSOut
                                            fichaFinanceira.ValorFGTSOut = valoresFicha.ValorFGTSOut
                                            fichaFinanceira.PatOut = valoresFicha.PatOut
                                            fichaFinanceira.BaseIRRFOut = BaseIRRF(fun.Codigo, fun.Ano, 10)
                                            fichaFinanceira.SalarioOut = valoresFicha.SalarioOut

                                            fichaFinanceira.BasePrevNov = valoresFicha.BasePrevNov
                                            fichaFinanceira.BaseFGTSNov = valoresFicha.BaseFGTSNov
                                            fichaFinanceira.ValorFGTSNov = valoresFicha.ValorFGTSNov
                                            fichaFinanceira.PatNov = valoresFicha.PatNov
                                            fichaFinanceira.BaseIRRFNov = BaseIRRF(fun.Codigo, fun.Ano, 11)
                                            fichaFinanceira.SalarioNov = valoresFicha.SalarioNov

                                            fichaFinanceira.BasePrevDez = valoresFicha.BasePrevDez
                                            fichaFinanceira.BaseFGTSDez = valoresFicha.BaseFGTSDez
                                            fichaFinanceira.ValorFGTSDez = valoresFicha.ValorFGTSDez
                                            fichaFinanceira.PatDez = valoresFicha.PatDez
                                            fichaFinanceira.BaseIRRFDez = BaseIRRF(fun.Codigo, fun.Ano, 12)
                                            fichaFinanceira.SalarioDez = valoresFicha.SalarioDez

                                            valoresFicha = New FichaFinanceira
                                        End If
                                    End If

                                    ' 13th-salary bases use BaseIRRF13 for the tax base, but
                                    ' otherwise fill the same fields as the monthly block.
                                    If VerMov.IDTipoCalculo = 20 Or VerMov.IDTipoCalculo = 21 Or VerMov.IDTipoCalculo = 22 Then
                                        Application.DoEvents()

                                        ' The 13th-salary bases are keyed like the monthly ones,
                                        ' by employee, year and movement, not by item.
                                        valoresFicha = New FichaFinanceiraBusiness().VerificaBaseValores13(fun.Codigo, fun.Ano, VerMov.Movto)

                                        ' With no 13th base row, the base fields keep the fresh
                                        ' instance's values for this item row.
                                        If Not valoresFicha Is Nothing Then

                                            fichaFinanceira.BasePrevJan = valoresFicha.BasePrevJan
                                            fichaFinanceira.BaseFGTSJan = valoresFicha.BaseFGTSJan
                                            fichaFinanceira.ValorFGTSJan = valoresFicha.ValorFGTSJan
                                            fichaFinanceira.PatJan = valoresFicha.PatJan
                                            ' BaseIRRF13 is still asked per month, 1 to 12. It
                                            ' sums the 13th-salary items calculated in that month,
                                            ' as SomaBaseIRRF does for the monthly items.
                                            fichaFinanceira.BaseIRRFJan = BaseIRRF13(fun.Codigo, fun.Ano, 1)
                                            fichaFinanceira.SalarioJan = valoresFicha.SalarioJan

                                            fichaFinanceira.BasePrevFev = valoresFicha.BasePrevFev
                                            fichaFinanceira.BaseFGTSFev = valoresFicha.BaseFGTSFev
                                            fichaFinanceira.ValorFGTSFev = valoresFicha.ValorFGTSFev
                                            fichaFinanceira.PatFev = valoresFicha.PatFev
                                            fichaFinanceira.BaseIRRFFev = BaseIRRF13(fun.Codigo, fun.Ano, 2)
                                            fichaFinanceira.SalarioFev = valoresFicha.SalarioFev

                                            fichaFinanceira.BasePrevMar = valoresFicha.BasePrevMar
                                            fichaFinanceira.BaseFGTSMar = valoresFicha.BaseFGTSMar
                                            fichaFinanceira.ValorFGTSMar = valoresFicha.ValorFGTSMar
                                            fichaFinanceira.PatMar = valoresFicha.PatMar
                                            fichaFinanceira.BaseIRRFMar = BaseIRRF13(fun.Codigo, fun.Ano, 3)
                                            fichaFinanceira.SalarioMar = valoresFicha.SalarioMar

                                            fichaFinanceira.BasePrevAbr = valoresFicha.BasePrevAbr
                                            fichaFinanceira.BaseFGTSAbr = valoresFicha.BaseFGTSAbr
                                            fichaFinanceira.ValorFGTSAbr = valoresFicha.ValorFGTSAbr
                                            fichaFinanceira.PatAbr = valoresFicha.PatAbr
                                            fichaFinanceira.BaseIRRFAbr = BaseIRRF13(fun.Codigo, fun.Ano, 4)
                                            fichaFinanceira.SalarioAbr = valoresFicha.SalarioAbr

                                            fichaFinanceira.BasePrevMai = valoresFicha.BasePrevMai
                                            fichaFinanceira.BaseFGTSMai = valoresFicha.BaseFGTSMai
                                            fichaFinanceira.ValorFGTSMai = valoresFicha.ValorFGTSMai
                                            fichaFinanceira.PatMai = valoresFicha.PatMai
                                            fichaFinanceira.BaseIRRFMai = BaseIRRF13(fun.Codigo, fun.Ano, 5)
                                            fichaFinanceira.SalarioMai = valoresFicha.SalarioMai

                                            fichaFinanceira.BasePrevJun = valoresFicha.BasePrevJun
                                            fichaFinanceira.BaseFGTSJun = valoresFicha.BaseFGTSJun
                                            fichaFinanceira.ValorFGTSJun = valoresFicha.ValorFGTSJun
                                            fichaFinanceira.PatJun = valoresFicha.PatJun
                                            fichaFinanceira.BaseIRRFJun = BaseIRRF13(fun.Codigo, fun.Ano, 6)
                                            fichaFinanceira.SalarioJun = valoresFicha.SalarioJun

                                            fichaFinanceira.BasePrevJul = valoresFicha.BasePrevJul
                                            fichaFinanceira.BaseFGTSJul = valoresFicha.BaseFGTSJul
                                            fichaFinanceira.ValorFGTSJul = valoresFicha.ValorFGTSJul
                                            fichaFinanceira.PatJul = valoresFicha.PatJul
                                            fichaFinanceira.BaseIRRFJul = BaseIRRF13(fun.Codigo, fun.Ano, 7)
                                            fichaFinanceira.SalarioJul = valoresFicha.SalarioJul

                                            fichaFinanceira.BasePrevAgo = valoresFicha.BasePrevAgo
                                            fichaFinanceira.BaseFGTSAgo = valoresFicha.BaseFGTSAgo
                                            fichaFinanceira.ValorFGTSAgo = valoresFicha.ValorFGTSAgo
                                            fichaFinanceira.PatAgo = valoresFicha.PatAgo
                                            fichaFinanceira.BaseIRRFAgo = BaseIRRF13(fun.Codigo, fun.Ano, 8)
                                            fichaFinanceira.SalarioAgo = valoresFicha.SalarioAgo

                                            fichaFinanceira.BasePrevSet = valoresFicha.BasePrevSet
                                            fichaFinanceira.BaseFGTSSet = valoresFicha.BaseFGTSSet
                                            fichaFinanceira.ValorFGTSSet = valoresFicha.ValorFGTSSet
                                            fichaFinanceira.PatSet = valoresFicha.PatSet
                                            fichaFinanceira.BaseIRRFSet = BaseIRRF13(fun.Codigo, fun.Ano, 9)
                                            fichaFinanceira.SalarioSet = valoresFicha.SalarioSet

                                            fichaFinanceira.BasePrevOut = valoresFicha.BasePrevOut
                                            fichaFinanceira.BaseFGTSOut = valoresFicha.BaseFGTSOut
                                            fichaFinanceira.ValorFGTSOut = valoresFicha.ValorFGTSOut
                                            fichaFinanceira.PatOut = valoresFicha.PatOut
                                            fichaFinanceira.BaseIRRFOut = BaseIRRF13(fun.Codigo, fun.Ano, 10)
                                            fichaFinanceira.SalarioOut = valoresFicha.SalarioOut

                                            fichaFinanceira.BasePrevNov = valoresFicha.BasePrevNov
                                            fichaFinanceira.BaseFGTSNov = valoresFicha.BaseFGTSNov
                                            fichaFinanceira.ValorFGTSNov = valoresFicha.ValorFGTSNov
                                            fichaFinanceira.PatNov = valoresFicha.PatNov
                                            fichaFinanceira.BaseIRRFNov = BaseIRRF13(fun.Codigo, fun.Ano, 11)
                                            fichaFinanceira.SalarioNov = valoresFicha.SalarioNov

                                            fichaFinanceira.BasePrevDez = valoresFicha.BasePrevDez
                                            fichaFinanceira.BaseFGTSDez = valoresFicha.BaseFGTSDez
                                            fichaFinanceira.ValorFGTSDez = valoresFicha.ValorFGTSDez
                                            fichaFinanceira.PatDez = valoresFicha.PatDez
                                            fichaFinanceira.BaseIRRFDez = BaseIRRF13(fun.Codigo, fun.Ano, 12)
                                            fichaFinanceira.SalarioDez = valoresFicha.SalarioDez

                                        End If
                                    End If

                                    ' Termination bases use BaseIRRFRescisao for the tax base, but
                                    ' otherwise fill the same fields as the monthly block.
                                    If VerMov.IDTipoCalculo = 30 Or VerMov.IDTipoCalculo = 31 Then
                                        Application.DoEvents()

                                        ' The termination bases are keyed by employee, year and
                                        ' movement, the same as the other two groups.
                                        valoresFicha = New FichaFinanceiraBusiness().VerificaBaseValoresRescisao(fun.Codigo, fun.Ano, VerMov.Movto)

                                        ' With no termination base row, the base fields keep the
                                        ' fresh instance's values. The salary months are still set
                                        ' below.
                                        If Not valoresFicha Is Nothing Then
                                            fichaFinanceira.BasePrevJan = valoresFicha.BasePrevJan
                                            fichaFinanceira.BaseFGTSJan = valoresFicha.BaseFGTSJan
                                            fichaFinanceira.ValorFGTSJan = valoresFicha.ValorFGTSJan
                                            fichaFinanceira.PatJan = valoresFicha.PatJan
                                            ' The tax base for the month comes from the
                                            ' termination items of that month through
                                            ' SomaBaseIRRF, not from valoresFicha.
                                            fichaFinanceira.BaseIRRFJan = BaseIRRFRescisao(fun.Codigo, fun.Ano, 1)
                                            fichaFinanceira.SalarioJan = valoresFicha.SalarioJan

                                            fichaFinanceira.BasePrevFev = valoresFicha.BasePrevFev
                                            fichaFinanceira.BaseFGTSFev = valoresFicha.BaseFGTSFev
                                            fichaFinanceira.ValorFGTSFev = valoresFicha.ValorFGTSFev
                                            fichaFinanceira.PatFev = valoresFicha.PatFev
                                            fichaFinanceira.BaseIRRFFev = BaseIRRFRescisao(fun.Codigo, fun.Ano, 2)
                                            fichaFinanceira.SalarioFev = valoresFicha.SalarioFev

                                            fichaFinanceira.BasePrevMar = valoresFicha.BasePrevMar
                                            fichaFinanceira.BaseFGTSMar = valoresFicha.BaseFGTSMar
                                            fichaFinanceira.ValorFGTSMar = valoresFicha.ValorFGTSMar
                                            fichaFinanceira.PatMar = valoresFicha.PatMar
                                            fichaFinanceira.BaseIRRFMar = BaseIRRFRescisao(fun.Codigo, fun.Ano, 3)
                                            fichaFinanceira.SalarioMar = valoresFicha.SalarioMar

                                            fichaFinanceira.BasePrevAbr = valoresFicha.BasePrevAbr
                                            fichaFinanceira.BaseFGTSAbr = valoresFicha.BaseFGTSAbr
                                            fichaFinanceira.ValorFGTSAbr = valoresFicha.ValorFGTSAbr
                                            fichaFinanceira.PatAbr = valoresFicha.PatAbr
                                            fichaFinanceira.BaseIRRFAbr = BaseIRRFRescisao(fun.Codigo, fun.Ano, 4)
                                            fichaFinanceira.SalarioAbr = valoresFicha.SalarioAbr

                                            fichaFinanceira.BasePrevMai = valoresFicha.BasePrevMai
                                            fichaFinanceira.BaseFGTSMai = valoresFicha.BaseFGTSMai
                                            fichaFinanceira.ValorFGTSMai = valoresFicha.ValorFGTSMai
                                            fichaFinanceira.PatMai = valoresFicha.PatMai
                                            fichaFinanceira.BaseIRRFMai = BaseIRRFRescisao(fun.Codigo, fun.Ano, 5)
                                            fichaFinanceira.SalarioMai = valoresFicha.SalarioMai

                                            fichaFinanceira.BasePrevJun = valoresFicha.BasePrevJun
                                            fichaFinanceira.BaseFGTSJun = valoresFicha.BaseFGTSJun
                                            fichaFinanceira.ValorFGTSJun = valoresFicha.ValorFGTSJun
                                            fichaFinanceira.PatJun = valoresFicha.PatJun
                                            fichaFinanceira.BaseIRRFJun = BaseIRRFRescisao(fun.Codigo, fun.Ano, 6)
                                            fichaFinanceira.SalarioJun = valoresFicha.SalarioJun

                                            fichaFinanceira.BasePrevJul = valoresFicha.BasePrevJul
                                            fichaFinanceira.BaseFGTSJul = valoresFicha.BaseFGTSJul
                                            fichaFinanceira.ValorFGTSJul = valoresFicha.ValorFGTSJul
                                            fichaFinanceira.PatJul = valoresFicha.PatJul
                                            fichaFinanceira.BaseIRRFJul = BaseIRRFRescisao(fun.Codigo, fun.Ano, 7)
                                            fichaFinanceira.SalarioJul = valoresFicha.SalarioJul

                                            fichaFinanceira.BasePrevAgo = valoresFicha.BasePrevAgo
                                            fichaFinanceira.BaseFGTSAgo = valoresFicha.BaseFGTSAgo
                                            fichaFinanceira.ValorFGTSAgo = valoresFicha.ValorFGTSAgo
                                            fichaFinanceira.PatAgo = valoresFicha.PatAgo
                                            fichaFinanceira.BaseIRRFAgo = BaseIRRFRescisao(fun.Codigo, fun.Ano, 8)
                                            fichaFinanceira.SalarioAgo = valoresFicha.SalarioAgo

                                            fichaFinanceira.BasePrevSet = valoresFicha.BasePrevSet
                                            fichaFinanceira.BaseFGTSSet = valoresFicha.BaseFGTSSet
                                            fichaFinanceira.ValorFGTSSet = valoresFicha.ValorFGTSSet
                                            fichaFinanceira.PatSet = valoresFicha.PatSet
                                            fichaFinanceira.BaseIRRFSet = BaseIRRFRescisao(fun.Codigo, fun.Ano, 9)
                                            fichaFinanceira.SalarioSet = valoresFicha.SalarioSet

                                            fichaFinanceira.BasePrevOut = valoresFicha.BasePrevOut
                                            fichaFinanceira.BaseFGTSOut = valoresFicha.BaseFGTSOut
                                            fichaFinanceira.ValorFGTSOut = valoresFicha.ValorFGTSOut
                                            fichaFinanceira.PatOut = valoresFicha.PatOut
                                            fichaFinanceira.BaseIRRFOut = BaseIRRFRescisao(fun.Codigo, fun.Ano, 10)
                                            fichaFinanceira.SalarioOut = valoresFicha.SalarioOut

                                            fichaFinanceira.BasePrevNov = valoresFicha.BasePrevNov
                                            fichaFinanceira.BaseFGTSNov = valoresFicha.BaseFGTSNov
                                            fichaFinanceira.ValorFGTSNov = valoresFicha.ValorFGTSNov
                                            fichaFinanceira.PatNov = valoresFicha.PatNov
                                            fichaFinanceira.BaseIRRFNov = BaseIRRFRescisao(fun.Codigo, fun.Ano, 11)
                                            fichaFinanceira.SalarioNov = valoresFicha.SalarioNov

                                            fichaFinanceira.BasePrevDez = valoresFicha.BasePrevDez
                                            fichaFinanceira.BaseFGTSDez = valoresFicha.BaseFGTSDez
                                            fichaFinanceira.ValorFGTSDez = valoresFicha.ValorFGTSDez
                                            fichaFinanceira.PatDez = valoresFicha.PatDez
                                            fichaFinanceira.BaseIRRFDez = BaseIRRFRescisao(fun.Codigo, fun.Ano, 12)
                                            fichaFinanceira.SalarioDez = valoresFicha.SalarioDez

                                        End If
                                    End If

                                    ' This runs after the type-specific base blocks, so the
                                    ' contractual salary replaces every Salario month those blocks
                                    ' set. Move it above them and the base query's salary wins
                                    ' instead. It only runs when bases or hour detail are
                                    ' requested.
                                    Dim VerifSalario As FichaFinanceira = New FichaFinanceiraBusiness().VerificaSalContratual(fun.Codigo, fun.Ano)

                                    ' These reads expect VerificaSalContratual to return an
                                    ' object. A Nothing result raises an exception at this line,
                                    ' which the outer Catch turns into the error message and a
                                    ' Nothing return for the whole run.
                                    fichaFinanceira.SalarioJan = VerifSalario.SalarioJan
                                    fichaFinanceira.SalarioFev = VerifSalario.SalarioFev
                                    fichaFinanceira.SalarioMar = VerifSalario.SalarioMar
                                    fichaFinanceira.SalarioAbr = VerifSalario.SalarioAbr
                                    fichaFinanceira.SalarioMai = VerifSalario.SalarioMai
                                    fichaFinanceira.SalarioJun = VerifSalario.SalarioJun
                                    fichaFinanceira.SalarioJul = VerifSalario.SalarioJul
                                    fichaFinanceira.SalarioAgo = VerifSalario.SalarioAgo
                                    fichaFinanceira.SalarioSet = VerifSalario.SalarioSet
                                    fichaFinanceira.SalarioOut = VerifSalario.SalarioOut
                                    fichaFinanceira.SalarioNov = VerifSalario.SalarioNov
                                    fichaFinanceira.SalarioDez = VerifSalario.SalarioDez

                                End If

                                ' Month clearing runs after every lookup, so an unticked month
                                ' ends at zero whatever the queries returned. Only the Unchecked
                                ' state clears. An Indeterminate box keeps its month. Month status
                                ' and the item description are not cleared.
                                If JanCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasJan = 0
                                    fichaFinanceira.ValorJan = 0
                                    fichaFinanceira.BasePrevJan = 0
                                    fichaFinanceira.BaseFGTSJan = 0
                                    fichaFinanceira.ValorFGTSJan = 0
                                    fichaFinanceira.PatJan = 0
                                    fichaFinanceira.BaseIRRFJan = 0
                                    fichaFinanceira.SalarioJan = 0
                                End If

                                ' February through December repeat the January pattern with the
                                ' month suffix changed. A new monthly field has to be added to
                                ' every one of the twelve blocks to be cleared with its month.
                                If FevCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasFev = 0
                                    fichaFinanceira.ValorFev = 0
                                    fichaFinanceira.BasePrevFev = 0
                                    fichaFinanceira.BaseFGTSFev = 0
                                    fichaFinanceira.ValorFGTSFev = 0
                                    fichaFinanceira.PatFev = 0
                                    fichaFinanceira.BaseIRRFFev = 0
                                    fichaFinanceira.SalarioFev = 0
                                End If

                                If MarCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasMar = 0
                                    fichaFinanceira.ValorMar = 0
                                    fichaFinanceira.BasePrevMar = 0
                                    fichaFinanceira.BaseFGTSMar = 0
                                    fichaFinanceira.ValorFGTSMar = 0
                                    fichaFinanceira.PatMar = 0
                                    fichaFinanceira.BaseIRRFMar = 0
                                    fichaFinanceira.SalarioMar = 0
                                End If

                                If AbrCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasAbr = 0
                                    fichaFinanceira.ValorAbr = 0
                                    fichaFinanceira.BasePrevAbr = 0
                                    fichaFinanceira.BaseFGTSAbr = 0
                                    fichaFinanceira.ValorFGTSAbr = 0
                                    fichaFinanceira.PatAbr = 0
                                    fichaFinanceira.BaseIRRFAbr = 0
                                    fichaFinanceira.SalarioAbr = 0
                                End If

                                If MaiCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasMai = 0
                                    fichaFinanceira.ValorMai = 0
                                    fichaFinanceira.BasePrevMai = 0
                                    fichaFinanceira.BaseFGTSMai = 0
                                    fichaFinanceira.ValorFGTSMai = 0
                                    fichaFinanceira.PatMai = 0
                                    fichaFinanceira.BaseIRRFMai = 0
                                    fichaFinanceira.SalarioMai = 0
                                End If

                                If JunCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasJun = 0
                                    fichaFinanceira.ValorJun = 0
                                    fichaFinanceira.BasePrevJun = 0
                                    fichaFinanceira.BaseFGTSJun = 0
                                    fichaFinanceira.ValorFGTSJun = 0
                                    fichaFinanceira.PatJun = 0
                                    fichaFinanceira.BaseIRRFJun = 0
                                    fichaFinanceira.SalarioJun = 0
                                End If

                                If JulCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasJul = 0
                                    fichaFinanceira.ValorJul = 0
                                    fichaFinanceira.BasePrevJul = 0
                                    fichaFinanceira.BaseFGTSJul = 0
                                    fichaFinanceira.ValorFGTSJul = 0
                                    fichaFinanceira.PatJul = 0
                                    fichaFinanceira.BaseIRRFJul = 0
                                    fichaFinanceira.SalarioJul = 0
                                End If

                                If AgoCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasAgo = 0
                                    fichaFinanceira.ValorAgo = 0
                                    fichaFinanceira.BasePrevAgo = 0
                                    fichaFinanceira.BaseFGTSAgo = 0
                                    fichaFinanceira.ValorFGTSAgo = 0
                                    fichaFinanceira.PatAgo = 0
                                    fichaFinanceira.BaseIRRFAgo = 0
                                    fichaFinanceira.SalarioAgo = 0
                                End If

                                If SetCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasSet = 0
                                    fichaFinanceira.ValorSet = 0
                                    fichaFinanceira.BasePrevSet = 0
                                    fichaFinanceira.BaseFGTSSet = 0
                                    fichaFinanceira.ValorFGTSSet = 0
                                    fichaFinanceira.PatSet = 0
                                    fichaFinanceira.BaseIRRFSet = 0
                                    fichaFinanceira.SalarioSet = 0
                                End If


                                If OutCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasOut = 0
                                    fichaFinanceira.ValorOut = 0
                                    fichaFinanceira.BasePrevOut = 0
                                    fichaFinanceira.BaseFGTSOut = 0
                                    fichaFinanceira.ValorFGTSOut = 0
                                    fichaFinanceira.PatOut = 0
                                    fichaFinanceira.BaseIRRFOut = 0
                                    fichaFinanceira.SalarioOut = 0
                                End If

                                If NovCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasNov = 0
                                    fichaFinanceira.ValorNov = 0
                                    fichaFinanceira.BasePrevNov = 0
                                    fichaFinanceira.BaseFGTSNov = 0
                                    fichaFinanceira.ValorFGTSNov = 0
                                    fichaFinanceira.PatNov = 0
                                    fichaFinanceira.BaseIRRFNov = 0
                                    fichaFinanceira.SalarioNov = 0
                                End If

                                If DezCheckBox.CheckState = CheckState.Unchecked Then
                                    fichaFinanceira.HorasDez = 0
                                    fichaFinanceira.ValorDez = 0
                                    fichaFinanceira.BasePrevDez = 0
                                    fichaFinanceira.BaseFGTSDez = 0
                                    fichaFinanceira.ValorFGTSDez = 0
                                    fichaFinanceira.PatDez = 0
                                    fichaFinanceira.BaseIRRFDez = 0
                                    fichaFinanceira.SalarioDez = 0
                                End If

                                Application.DoEvents()

                                ' The row is stored by reference, so a fresh instance must replace
                                ' it before the next item. Otherwise the next item's assignments
                                ' would overwrite the row just added. The same applies to the
                                ' placeholder at the end of the else branch.
                                fichaList.Add(fichaFinanceira)
                                fichaFinanceira = New FichaFinanceira
                                ' Counts the item rows of this employee-year. The next item's Mes
                                ' becomes one higher, up to the cap of 12.
                                Tot = Tot + 1

                            Next
                        Next


                    Else
                        ' An employee with no pay data for this movement still gets one row, so a
                        ' report with empty employees can list them. The row has identity,
                        ' contract and status data but no item, hours, values or bases.
                        Application.DoEvents()

                        ' Only one placeholder row is built, so its Mes is always 1. That month is
                        ' also the one passed to the admission, salary range and section lookups
                        ' below.
                        Dim i As Integer = 1

                        ' A placeholder row is added only if fichaListTotal has no row at all with
                        ' this employee code, from any earlier movement, type or year. An employee
                        ' with data elsewhere, or already given a placeholder, gets nothing more.
                        ' Rows for the current employee are not yet in fichaListTotal here,
                        ' because they are flushed after this branch.
                        Dim num As IEnumerable(Of FichaFinanceira) = fichaListTotal.Where(Function(x) x.Codigo = cau.Codigo)
                        ' num2 holds one code per matching row, so its Count equals the number of
                        ' earlier rows for this employee. For example, with rows for employees 5
                        ' and 7 already in fichaListTotal, cau.Codigo 7 gives a nonzero count and
                        ' no placeholder.
                        Dim num2 As List(Of Integer) = num.Select(Function(x) x.Codigo).ToList()

                        ' Zero means this employee has no row from any earlier movement of this
                        ' run. The placeholder is built only then.
                        If num2.Count = 0 Then
                            ' The type comes from the movement because there is no employee-year
                            ' row to read it from.
                            fichaFinanceira.IDTipoCalculo = VerMov.IDTipoCalculo

                            ' Same label table as in the item loop, keyed by the movement's type
                            ' because there is no item row here.
                            If VerMov.IDTipoCalculo = 10 Then
                                fichaFinanceira.DescricaoTipocalculo = "Folha Mensal"
                            ElseIf VerMov.IDTipoCalculo = 11 Then
                                fichaFinanceira.DescricaoTipocalculo = "Folha Mensal - Adiantamento"
                            ElseIf VerMov.IDTipoCalculo = 12 Then
                                fichaFinanceira.DescricaoTipocalculo = "Folha Mensal - Complementar"
                            ElseIf VerMov.IDTipoCalculo = 20 Then
                                fichaFinanceira.DescricaoTipocalculo = "13º Salário - Adiantamento"
                            ElseIf VerMov.IDTipoCalculo = 21 Then
                                fichaFinanceira.DescricaoTipocalculo = "13º Salário - Fechamento"
                            ElseIf VerMov.IDTipoCalculo = 22 Then
                                fichaFinanceira.DescricaoTipocalculo = "13º Salário - Complementar"
                            ElseIf VerMov.IDTipoCalculo = 30 Then
                                fichaFinanceira.DescricaoTipocalculo = "Rescisão"
                            ElseIf VerMov.IDTipoCalculo = 31 Then
                                fichaFinanceira.DescricaoTipocalculo = "Rescisão - Complementar"
                            ElseIf VerMov.IDTipoCalculo = 40 Then
                                fichaFinanceira.DescricaoTipocalculo = "Férias"
                            End If

                            ' Identity fields come from the employee list entry cau, since no
                            ' employee-year row exists in this branch.
                            fichaFinanceira.Codigo = cau.Codigo
                            fichaFinanceira.Digito = cau.Digito
                            fichaFinanceira.Nome = cau.Nome
                            fichaFinanceira.PIS = cau.PIS
                            fichaFinanceira.CPF = cau.CPF
                            fichaFinanceira.RG = cau.RG
                            ' Ano is the year carried by the employee list entry. It is the year
                            ' passed to the admission, salary range, section and status lookups
                            ' below.
                            fichaFinanceira.Ano = cau.Ano
                            fichaFinanceira.DescricaoExercicio = exercicioInicialComboBox.Text & " a " & exercicioFinalComboBox.Text
                            ' Mes is 1, so the placeholder's admission, salary range and section
                            ' data reflect January of cau.Ano.
                            fichaFinanceira.Mes = i

                            ' CARTEIRA and CTPS follow the same rule as in the item loop, read
                            ' from cau. A number "12345" with series "001" gives "12345-001".
                            If Not IsNothing(cau.NROPROF) Then
                                fichaFinanceira.CARTEIRA = cau.NROPROF
                            Else
                                fichaFinanceira.CARTEIRA = ""
                            End If

                            If Not IsNothing(cau.SERIEPROF) Then
                                fichaFinanceira.CARTEIRA = fichaFinanceira.CARTEIRA & "-" & cau.SERIEPROF
                            End If

                            If fichaFinanceira.CARTEIRA <> "" Then
                                fichaFinanceira.CTPS = fichaFinanceira.CARTEIRA
                            End If

                            ' The list entry's Jornada is kept only if the admission lookup below
                            ' finds nothing.
                            fichaFinanceira.Jornada = cau.Jornada
                            fichaFinanceira.DataNascimento = cau.DataNascimento

                            Application.DoEvents()
                            ' Same admission lookup as the item loop, for month 1 of cau.Ano and
                            ' this employee code.
                            Dim VerAFPAI07 As Object = New FichaFinanceiraBusiness().VerificaAFPAI07(cau.Ano, fichaFinanceira.Mes, fichaFinanceira.Codigo)
                            ' When nothing is found, the placeholder has no admission or dismissal
                            ' dates, function, salary range or section data.
                            If Not VerAFPAI07 Is Nothing Then
                                fichaFinanceira.DataAdmissao = VerAFPAI07.DataAdmissao
                                fichaFinanceira.DataDemissao = VerAFPAI07.DataDemissao
                                fichaFinanceira.Jornada = VerAFPAI07.Jornada
                                fichaFinanceira.CGFUNCAO = VerAFPAI07.CGFUNCAO
                                fichaFinanceira.FUNCDESCR = VerAFPAI07.FUNCDESCR
                                fichaFinanceira.FuncaoComissao = VerAFPAI07.FuncaoComissao
                                fichaFinanceira.DescricaoFComissao = VerAFPAI07.DescricaoFComissao

                                Dim FaixaSalarialDescricao = New FaixaSalarialBusiness().VerificaFichaFinanceira(cau.Ano, fichaFinanceira.Mes, VerAFPAI07.FaixaSalarial)
                                fichaFinanceira.FaixaSalarial = VerAFPAI07.FaixaSalarial & " " & IIf(FaixaSalarialDescricao = "", "", FaixaSalarialDescricao)
                                fichaFinanceira.SECAO = VerAFPAI07.SECAO

                                Dim descricaoSecao As Object = New SecaoBusiness().GetSecaoDescricao(VerAFPAI07.SECAO, cau.Ano, fichaFinanceira.Mes)
                                fichaFinanceira.DescricaoSecao = descricaoSecao

                                VerAFPAI07 = New FichaFinanceira
                            End If

                            Application.DoEvents()

                            ' Status is read by cau.Ano, the employee's movement and the type
                            ' captured from the current movement, just as in the item loop.
                            Dim VerificaEncerrado As FichaFinanceira = New FichaFinanceiraBusiness().VerificaEncerrado(cau.Ano, cau.Movimento, TipoCalculo)
                            ' The same "S/Inf." rule as in the item loop applies to each of the
                            ' twelve months.
                            If Not VerificaEncerrado Is Nothing Then
                                If VerificaEncerrado.StatusJan Is Nothing Then
                                    fichaFinanceira.StatusJan = "S/Inf."
                                Else
                                    fichaFinanceira.StatusJan = VerificaEncerrado.StatusJan
                                End If

                                If VerificaEncerrado.StatusFev Is Nothing Then
                                    fichaFinanceira.StatusFev = "S/Inf."
                                Else
                                    fichaFinanceira.StatusFev = VerificaEncerrado.StatusFev
                                End If

                                If VerificaEncerrado.StatusMar Is Nothing Then
                                    fichaFinanceira.StatusMar = "S/Inf."
                                Else
                                    fichaFinanceira.StatusMar = VerificaEncerrado.StatusMar
                                End If

                                If VerificaEncerrado.StatusAbr Is Nothing Then
                                    fichaFinanceira.StatusAbr = "S/Inf."
                                Else
                                    fichaFinanceira.StatusAbr = VerificaEncerrado.StatusAbr
                                End If

                                If VerificaEncerrado.StatusMai Is Nothing Then
                                    fichaFinanceira.StatusMai = "S/Inf."
                                Else
                                    fichaFinanceira.StatusMai = VerificaEncerrado.StatusMai
                                End If

                                If VerificaEncerrado.StatusJun Is Nothing Then
                                    fichaFinanceira.StatusJun = "S/Inf."
                                Else
                                    fichaFinanceira.StatusJun = VerificaEncerrado.StatusJun
                                End If

                                If VerificaEncerrado.StatusJul Is Nothing Then
                                    fichaFinanceira.StatusJul = "S/Inf."
                                Else
                                    fichaFinanceira.StatusJul = VerificaEncerrado.StatusJul
                                End If

                                If VerificaEncerrado.StatusAgo Is Nothing Then
                                    fichaFinanceira.StatusAgo = "S/Inf."
                                Else
                                    fichaFinanceira.StatusAgo = VerificaEncerrado.StatusAgo
                                End If

                                If VerificaEncerrado.StatusSet Is Nothing Then
                                    fichaFinanceira.StatusSet = "S/Inf."
                                Else
                                    fichaFinanceira.StatusSet = VerificaEncerrado.StatusSet
                                End If

                                If VerificaEncerrado.StatusOut Is Nothing Then
                                    fichaFinanceira.StatusOut = "S/Inf."
                                Else
                                    fichaFinanceira.StatusOut = VerificaEncerrado.StatusOut
                                End If

                                If VerificaEncerrado.StatusNov Is Nothing Then
                                    fichaFinanceira.StatusNov = "S/Inf."
                                Else
                                    fichaFinanceira.StatusNov = VerificaEncerrado.StatusNov
                                End If

                                If VerificaEncerrado.StatusDez Is Nothing Then
                                    fichaFinanceira.StatusDez = "S/Inf."
                                Else
                                    fichaFinanceira.StatusDez = VerificaEncerrado.StatusDez
                                End If

                                VerificaEncerrado = New FichaFinanceira
                            End If

                            Application.DoEvents()

                            ' The placeholder goes into fichaList and reaches fichaListTotal in
                            ' the flush below, so later movements see this employee as already
                            ' present.
                            fichaList.Add(fichaFinanceira)
                            fichaFinanceira = New FichaFinanceira
                            i = i + 1
                        End If
                    End If

                    ' This flush happens once per employee, after either branch. The check on
                    ' fichaListTotal for later employees therefore sees every row added so far. A
                    ' new list is started rather than reusing the old one, so later adds do not
                    ' touch rows already handed over.
                    fichaListTotal.AddRange(fichaList)

                    fichaList = New List(Of Business.FichaFinanceira)

                Next

            Next

            ' The result holds both item rows and placeholder rows. Placeholders can be told apart
            ' by their empty Item and values.
            Return (fichaListTotal)


        Catch ex As Exception
            ' The message box is modal on the UI thread, so generation stops until it is closed.
            MsgBox("Erro ao gerar Funcionario!", MsgBoxStyle.Critical)
            ' A caller has to test for Nothing before using the result, because a failed run does
            ' not return an empty list.
            Return Nothing
        End Try

    End Function

#Region "Seleção e bases"

    ' A selection saved for this screen (SelecaoForm, keyed by Me.Name) wins; without one, the lists
    ' SelecaoForm handed back in selecaoButton_Click narrow the rows, as on the other report screens.
    Public Sub SelecaoFuncionarios()
        ' Any exception is swallowed. ContarTodos keeps the value it had before the failing
        ' statement, because each filtered list is built in full by ToList before it is assigned.
        Try
            ' Reads the saved employee selection stored under this form's Name and keeps only the
            ' codes.
            Dim selecao = New SelecaoFuncionarioBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            ' A saved selection of any size takes priority, and the in-memory list is ignored even
            ' when it is set.
            If selecao.Count > 0 Then
                ' Keeps only the employees whose code is in the saved list. A saved selection of
                ' {3, 9} leaves employees 3 and 9, and an employee not in it is dropped for every
                ' movement.
                ContarTodos = ContarTodos.Where(Function(x) selecao.Contains(x.Codigo)).ToList
            ElseIf funcionariosSelecionadosList IsNot Nothing Then
                ' Keeps employees whose code is nonzero and listed. With a list of {4, 0},
                ' employee 4 stays and an employee with code 0 is dropped anyway. With neither a
                ' saved selection nor a list, ContarTodos is left unfiltered.
                ContarTodos = ContarTodos.Where(Function(x) x.Codigo <> 0 And funcionariosSelecionadosList.Contains(x.Codigo) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filters ContarTodos by function code. It uses the same precedence as SelecaoFuncionarios: a
    ''' saved selection first, then the in-memory list, then no filter.
    ''' </summary>
    Public Sub SelecaoFuncoes()
        Try
            ' Saved function selections are also keyed by this form's Name.
            Dim selecao = New SelecaoFuncaoBusiness().List(Me.Name).Select(Function(x) x.Codigo).ToList()
            ' A nonempty saved selection makes the in-memory list irrelevant for this call.
            If selecao.Count > 0 Then
                ' CGFUNCAO is converted with Val, which reads the leading digits. "015" gives 15,
                ' "12A" gives 12, and an empty or non-numeric value gives 0. That 0 matches only a
                ' saved code 0.
                ContarTodos = ContarTodos.Where(Function(x) selecao.Contains(CInt(Val(x.CGFUNCAO)))).ToList
            ElseIf fucaoNaoSelecionadosList IsNot Nothing Then
                ' Keeps employees whose function converts to a nonzero code found in the list. A
                ' list of {15} keeps function "015" and drops functions "020" and "".
                ContarTodos = ContarTodos.Where(Function(x) Val(x.CGFUNCAO) <> 0 And fucaoNaoSelecionadosList.Contains(CInt(Val(x.CGFUNCAO))) = True).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filters the items of the current employee-year in consultaCalculoList. It is called once per
    ''' employee-year, right after that list is loaded.
    ''' </summary>
    Public Sub SelecaoItens()
        Try
            ' Saved item selections for this form, reduced to their item codes.
            Dim selecao = New SelecaoItemBusiness().List(Me.Name).Select(Function(x) x.Item).ToList
            If selecao.Count > 0 Then
                ' With a saved selection, only the listed items remain. A selection of {10, 20}
                ' drops item 30.
                consultaCalculoList = consultaCalculoList.Where(Function(x) selecao.Contains(x.Item)).ToList
            ElseIf itemNaoSelecionadosList IsNot Nothing Then
                ' This list works as an exclusion, unlike the employee and function lists. With a
                ' list of {50}, items 10, 50 and 0 leave only 10, because listed items and item 0
                ' are both removed.
                consultaCalculoList = consultaCalculoList.Where(Function(x) x.Item <> 0 And itemNaoSelecionadosList.Contains(x.Item) = False).ToList
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The IRRF base of an employee's month: the items calculated that month (monthly, 13th or
    ''' termination tables) whose item has IRRF incidence, leaving out tables 11 and 14, as the
    ''' payslip sums it.
    ''' </summary>
    Private Function BaseIRRF(ByVal codigo As Integer, ByVal ano As Integer, ByVal mes As Integer) As Decimal
        ' Loads the employee's monthly calculation items for that year and month and hands them to
        ' SomaBaseIRRF for the sum.
        Return SomaBaseIRRF(New FichaFinanceiraBusiness().VerificaItem(codigo, ano, mes), ano, mes)
    End Function

    ''' <summary>
    ''' Same sum as BaseIRRF, but over the items returned by VerificaItem13 for that employee, year
    ''' and month.
    ''' </summary>
    Private Function BaseIRRF13(ByVal codigo As Integer, ByVal ano As Integer, ByVal mes As Integer) As Decimal
        Return SomaBaseIRRF(New FichaFinanceiraBusiness().VerificaItem13(codigo, ano, mes), ano, mes)
    End Function

    ''' <summary>
    ''' Same sum again, over the termination items from VerificaItemRescisao.
    ''' </summary>
    Private Function BaseIRRFRescisao(ByVal codigo As Integer, ByVal ano As Integer, ByVal mes As Integer) As Decimal
        Return SomaBaseIRRF(New FichaFinanceiraBusiness().VerificaItemRescisao(codigo, ano, mes), ano, mes)
    End Function

    ''' <summary>
    ''' Adds up the Valor of each item whose table entry marks IRRF incidence. Tables 11 and 14 are
    ''' left out. It is called twelve times per item row when bases are requested, once per month.
    ''' </summary>
    Private Function SomaBaseIRRF(ByVal itens As List(Of Business.FichaFinanceira), ByVal ano As Integer, ByVal mes As Integer) As Decimal
        ' The running sum starts at 0, so an empty item list also returns 0.
        Dim total As Decimal = 0
        ' A Nothing list is treated like an empty one and returns 0 before any table query runs.
        If itens Is Nothing Then Return 0
        For Each itemCalculo In itens
            ' One table lookup runs per item, keyed by item code, year and month. The same item
            ' can therefore count in one month and not in another if its table entry changes.
            Dim tabela As IDictionary(Of String, Object) = New FichaFinanceiraBusiness().VerificaCODTAB(itemCalculo.Item, ano, mes)
            ' An item with no table entry for that year and month is not counted.
            If tabela Is Nothing Then Continue For
            ' A Nothing CODTAB becomes "", and surrounding spaces are trimmed. " 14" is therefore
            ' treated as "14" and left out.
            Dim codTab As String = Trim(If(tabela("CODTAB"), "").ToString)
            ' For example, items A (CODTAB "10", INCIRRF "S", Valor 1000), B (CODTAB "14", INCIRRF
            ' "S", Valor 200) and C (CODTAB "10", INCIRRF "N", Valor 50) give 1000. B is left out
            ' by its table and C by its incidence flag.
            If Trim(If(tabela("INCIRRF"), "").ToString) = "S" And codTab <> "14" And codTab <> "11" Then
                ' An item with no Valor adds 0 instead of failing the sum.
                total += If(itemCalculo.Valor, 0)
            End If
        Next
        ' The returned sum goes straight into the month's BaseIRRF field. It is zeroed later if
        ' that month's box is unticked.
        Return total
    End Function

#End Region

End Class

Partial Public Class CadastroCargosFuncoesForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every tab of the form from one position or function record, then reloads its
    ''' department vacancies, blocked items and vacancy history by CODFUN. Most fields with no
    ''' stored value are blanked or unselected. A few checkboxes and radio buttons change only when
    ''' a value exists.
    ''' </summary>
    Public Sub Carregar(cargos As Business.CargosFuncoes)

        ' A Nothing argument does nothing at all: every field, grid and checkbox keeps what it
        ' held before the call.
        If Not cargos Is Nothing Then
            ' The code box is filled first because AtualizaVagas and VerificaVagas, called near
            ' the end, read codigoTextBox.Text through Val to look up this position's history and
            ' occupied posts. The grid lookups below use cargos.CODFUN directly instead. The value
            ' is converted to text implicitly, so a code of 12 appears as "12".
            codigoTextBox.Text = cargos.CODFUN
            ' The description is copied without trimming or formatting. A TextBox shows an empty
            ' string when its Text is set to Nothing, so a missing description leaves the box
            ' empty.
            descricaoTextBox.Text = cargos.DESCRICAO

            ' Situacao is set to 1 or 0 alongside the active checkbox, so right after loading the
            ' two agree.
            If cargos.FuncaoAtiva = True Then
                ' Setting CheckState instead of Checked gives the same result on a two-state box.
                ' When the state differs from before, WinForms raises CheckedChanged and
                ' CheckStateChanged at this point, while the rest of the record is still unloaded.
                cadastroAtivoCheckBox.CheckState = CheckState.Checked
                ' Situacao keeps the active flag as a number, 1 here. Code that reads it after a
                ' load sees the same state as the checkbox without having to inspect the control.
                Situacao = 1
            Else
                cadastroAtivoCheckBox.CheckState = CheckState.Unchecked
                ' Any FuncaoAtiva that does not compare equal to True ends up here and stores 0,
                ' so Situacao and the unchecked box stay consistent.
                Situacao = 0
            End If

            ' Trim is called on PROVIMENTO before any Nothing test, so a record reaching this
            ' point is expected to carry a string. A blank or all-space value leaves the form of
            ' provision unselected.
            If String.IsNullOrEmpty(cargos.PROVIMENTO.Trim) Then
                ' Clearing with -1 also empties the visible text, so a blank PROVIMENTO never
                ' shows the previous record's form of provision. For example, "   " trims to ""
                ' and lands here.
                formaProvimentoComboBox.SelectedIndex = -1
            ElseIf cargos.PROVIMENTO = "" Then
                formaProvimentoComboBox.SelectedIndex = -1
            Else
                ' Stored codes are 1-based while ComboBox indexes start at 0, so a stored "3"
                ' selects index 2. The string is converted to a number implicitly, so it must hold
                ' a whole number within the list's item count.
                formaProvimentoComboBox.SelectedIndex = cargos.PROVIMENTO - 1
            End If

            ' The starting band is assigned with no FormatNumber call, unlike the RPPS discount
            ' and the salary floor. It therefore shows in whatever form the implicit conversion to
            ' text produces, with no fixed decimals.
            faixaIniTextBox.Text = cargos.FXINI
            ' FormatNumber with 2 gives two decimal places with digit grouping in the current
            ' culture. For example, 1234.5 shows as "1.234,50" under Brazilian settings and
            ' "1,234.50" under US settings.
            descontoRPPSTextBox.Text = FormatNumber(cargos.FMSS, 2)
            
            ' Periodicidade is shown as stored, with no Nothing test and no blank-on-zero rule,
            ' unlike the year slots further down.
            periodicidadeTextBox.Text = cargos.Periodicidade
            ' The CBO code is copied as text with no padding or validation, so a short or
            ' malformed code is displayed exactly as the record holds it.
            cboTextBox.Text = cargos.CBO

            ' Uses the same two-decimal, culture-dependent format as the RPPS discount above.
            pisoSalarialTextBox.Text = FormatNumber(cargos.PisoSalarial, 2)

            ' "S" and "N" are the only stored flags that select an item. Anything else, including
            ' lower case or blanks, clears the selection. The same rule applies to every Sim/Não
            ' list below.
            If cargos.Anuenio = "S" Then
                ' Assigning Text on a ComboBox selects the item whose text matches exactly. "Sim"
                ' must therefore be spelled as it is in the list's items for an item to be
                ' selected.
                anuenioComboBox.Text = "Sim"
            ElseIf cargos.Anuenio = "N" Then
                ' "Não" carries a tilde. An item spelled without it would not match, and the
                ' intended entry would not be selected.
                anuenioComboBox.Text = "Não"
            Else
                anuenioComboBox.SelectedIndex = -1
            End If

            ' Quinquenio uses the same mapping as Anuenio, so a stored "S" selects "Sim" while a
            ' stored "n" or Nothing clears quinquenioComboBox.
            If cargos.Quinquenio = "S" Then
                quinquenioComboBox.Text = "Sim"
            ElseIf cargos.Quinquenio = "N" Then
                quinquenioComboBox.Text = "Não"
            Else
                quinquenioComboBox.SelectedIndex = -1
            End If

            ' CALC14 drives decimoQuartoSalComboBox. Like the others, a value such as "X" or
            ' Nothing matches neither letter and leaves the list with no selection.
            If cargos.CALC14 = "S" Then
                decimoQuartoSalComboBox.Text = "Sim"
            ElseIf cargos.CALC14 = "N" Then
                decimoQuartoSalComboBox.Text = "Não"
            Else
                decimoQuartoSalComboBox.SelectedIndex = -1
            End If

            ' DecimoTerceiro drives decimoTerceiroSalComboBox with the same exact, case-sensitive
            ' comparison against "S" and "N".
            If cargos.DecimoTerceiro = "S" Then
                decimoTerceiroSalComboBox.Text = "Sim"
            ElseIf cargos.DecimoTerceiro = "N" Then
                decimoTerceiroSalComboBox.Text = "Não"
            Else
                decimoTerceiroSalComboBox.SelectedIndex = -1
            End If

            ' EvolucaoFuncional is tested independently of ProgressaoFaixaSalarial below, so the
            ' combo and the progression checkbox can disagree after a load.
            If cargos.EvolucaoFuncional = "S" Then
                evolucaoFuncionalComboBox.Text = "Sim"
            ElseIf cargos.EvolucaoFuncional = "N" Then
                evolucaoFuncionalComboBox.Text = "Não"
            Else
                evolucaoFuncionalComboBox.SelectedIndex = -1
            End If

            ' A Nothing flag is shown as unchecked, so a missing value and False look the same.
            If cargos.ProgressaoFaixaSalarial Is Nothing Then
                progressaoFaixaSalCheckBox.Checked = False
            Else
                ' Only a stored value reaches this line. It is unwrapped into a plain Boolean for
                ' Checked, so True checks the box and False unchecks it.
                progressaoFaixaSalCheckBox.Checked = cargos.ProgressaoFaixaSalarial
            End If

            ' SextaParte is set on its own, and the years and percentage boxes below are filled
            ' regardless of it. A stored "N" here can therefore sit beside a stored year count.
            If cargos.SextaParte = "S" Then
                sextaParteComboBox.Text = "Sim"
            ElseIf cargos.SextaParte = "N" Then
                sextaParteComboBox.Text = "Não"
            Else
                sextaParteComboBox.SelectedIndex = -1
            End If

            ' Missing sixth-part years and percentage are shown blank. Unlike the salary year
            ' slots, a stored 0 here is shown as "0".
            If cargos.SPAnos Is Nothing Then
                anosTextBox.Text = ""
            Else
                ' The stored year count is converted to text implicitly, so 20 shows as "20" with
                ' no padding or grouping.
                anosTextBox.Text = cargos.SPAnos
            End If

            If cargos.SPPorcentagem Is Nothing Then
                porcentagemTextBox.Text = ""
            Else
                ' The percentage is converted without FormatNumber, so unlike the employer rate it
                ' gets no fixed decimal places. If it carries a fraction, the separator follows
                ' the current culture.
                porcentagemTextBox.Text = cargos.SPPorcentagem
            End If

            ' A missing employer rate shows as blank. A stored one is formatted to two decimals,
            ' so 20 appears as "20,00" under Brazilian settings.
            If cargos.Patronal Is Nothing Then
                PatronalTextBox.Text = ""
            Else
                ' Only the display string is formatted. The value held in cargos is not changed by
                ' this method.
                PatronalTextBox.Text = FormatNumber(cargos.Patronal, 2)
            End If

            ' ADICIONAL drives atsComboBox and Ats_s drives atsSobrepoeComboBox below. The
            ' property and control names differ, so a change to either block has to keep this
            ' pairing.
            If cargos.ADICIONAL = "S" Then
                atsComboBox.Text = "Sim"
            ElseIf cargos.ADICIONAL = "N" Then
                atsComboBox.Text = "Não"
            Else
                atsComboBox.SelectedIndex = -1
            End If

            ' Ats_s follows the same S/N rule. A Nothing value compares unequal to both letters
            ' and clears the selection.
            If cargos.Ats_s = "S" Then
                atsSobrepoeComboBox.Text = "Sim"
            ElseIf cargos.Ats_s = "N" Then
                atsSobrepoeComboBox.Text = "Não"
            Else
                atsSobrepoeComboBox.SelectedIndex = -1
            End If

            ' The department list is fetched by the record's own CODFUN, not by the code box, and
            ' Count is read straight after. GetFuncaoSecretaria therefore has to return a list,
            ' empty when there are no rows, and not Nothing.
            funcaoList = New Business.FuncaoSecretariaBusiness().GetFuncaoSecretaria(cargos.CODFUN)

            ' The result is kept in funcaoList as well as bound to the grid. An empty result
            ' unbinds the grid so rows from a previously loaded position do not remain on screen.
            If funcaoList.Count > 0 Then
                ' The entry boxes for adding a department are cleared in both branches. A code or
                ' vacancy count typed for an earlier record is therefore never carried over.
                codigoSecretariaTextBox.Clear()
                ' The department vacancy box is cleared together with the department code box, so
                ' both entry fields start empty for the newly loaded position.
                vagasFuncaoSecTextBox.Clear()
                ' The grid is bound to the same list object kept in funcaoList, and
                ' RefreshDataSource makes it re-read the rows at once.
                secretariaGridControl.DataSource = funcaoList
                secretariaGridControl.RefreshDataSource()
            Else
                ' With DataSource set to Nothing the grid shows no rows, rather than the previous
                ' position's departments.
                secretariaGridControl.DataSource = Nothing
                codigoSecretariaTextBox.Clear()
                vagasFuncaoSecTextBox.Clear()
            End If

            ' Blocked items are fetched by the same CODFUN, and Count is read without a Nothing
            ' test. GetItemBloqueado must therefore return a list, empty when nothing is blocked.
            itemList = New Business.ItemBloqueadoFuncaoBusiness().GetItemBloqueado(cargos.CODFUN)

            ' Blocked items follow the same pattern as departments. A non-empty list is bound and
            ' refreshed, while an empty one unbinds the grid so the previous position's items
            ' disappear.
            If itemList.Count > 0 Then
                ' Only codigoItemTextBox is cleared for blocked items, against two entry boxes for
                ' departments.
                codigoItemTextBox.Clear()
                itemGridControl.DataSource = itemList
                itemGridControl.RefreshDataSource()
            Else
                itemGridControl.DataSource = Nothing
                codigoItemTextBox.Clear()
            End If

            ' Aba Firma
            If cargos.CodFunFirma1 Is Nothing Then
                ' A missing related code shows blank, so the previous record's code does not stay
                ' on this tab.
                codigoCargoTextBox.Text = ""
            Else
                ' The related code is converted to text implicitly, so 105 shows as "105".
                codigoCargoTextBox.Text = cargos.CodFunFirma1
            End If

            If cargos.IDCarreira Is Nothing Then
                ' A missing career id shows blank, in the same way as the related code above.
                codigoCarreiraPublicaTextBox.Text = ""
            Else
                ' The career id is shown as plain text with no lookup of its description in this
                ' method.
                codigoCarreiraPublicaTextBox.Text = cargos.IDCarreira
            End If

            ' The year slots are nullable numbers. OrElse skips the zero test when the value is
            ' Nothing. A stored 0 is shown as a blank box rather than "0", so zero and missing
            ' look the same on screen.
            If cargos.ANO1 Is Nothing OrElse cargos.ANO1 = 0 Then
                ' Trace: ANO1 of Nothing gives "", 0 gives "" and 3 gives "3". Because 0 and
                ' Nothing both show blank, the form alone cannot tell which one was stored.
                ano1ProgFaixaTextBox.Text = ""
            Else
                ' Only a non-zero value reaches here, and it is turned into text implicitly, with
                ' no padding or formatting.
                ano1ProgFaixaTextBox.Text = cargos.ANO1
            End If

            ' Each ANOn property feeds the anonProgFaixaTextBox with the same n. The blocks are
            ' written out one by one, so a mismatched number would put a year into the wrong slot
            ' without any error.
            If cargos.ANO2 Is Nothing OrElse cargos.ANO2 = 0 Then
                ano2ProgFaixaTextBox.Text = ""
            Else
                ano2ProgFaixaTextBox.Text = cargos.ANO2
            End If

            If cargos.ANO3 Is Nothing OrElse cargos.ANO3 = 0 Then
                ano3ProgFaixaTextBox.Text = ""
            Else
                ano3ProgFaixaTextBox.Text = cargos.ANO3
            End If

            If cargos.ANO4 Is Nothing OrElse cargos.ANO4 = 0 Then
                ano4ProgFaixaTextBox.Text = ""
            Else
                ano4ProgFaixaTextBox.Text = cargos.ANO4
            End If

            If cargos.ANO5 Is Nothing OrElse cargos.ANO5 = 0 Then
                ano5ProgFaixaTextBox.Text = ""
            Else
                ano5ProgFaixaTextBox.Text = cargos.ANO5
            End If

            If cargos.ANO6 Is Nothing OrElse cargos.ANO6 = 0 Then
                ano6ProgFaixaTextBox.Text = ""
            Else
                ano6ProgFaixaTextBox.Text = cargos.ANO6
            End If

            If cargos.ANO7 Is Nothing OrElse cargos.ANO7 = 0 Then
                ano7ProgFaixaTextBox.Text = ""
            Else
                ano7ProgFaixaTextBox.Text = cargos.ANO7
            End If

            If cargos.ANO8 Is Nothing OrElse cargos.ANO8 = 0 Then
                ano8ProgFaixaTextBox.Text = ""
            Else
                ano8ProgFaixaTextBox.Text = cargos.ANO8
            End If

            If cargos.ANO9 Is Nothing OrElse cargos.ANO9 = 0 Then
                ano9ProgFaixaTextBox.Text = ""
            Else
                ano9ProgFaixaTextBox.Text = cargos.ANO9
            End If

            If cargos.ANO10 Is Nothing OrElse cargos.ANO10 = 0 Then
                ano10ProgFaixaTextBox.Text = ""
            Else
                ano10ProgFaixaTextBox.Text = cargos.ANO10
            End If

            If cargos.ANO11 Is Nothing OrElse cargos.ANO11 = 0 Then
                ano11ProgFaixaTextBox.Text = ""
            Else
                ano11ProgFaixaTextBox.Text = cargos.ANO11
            End If

            If cargos.ANO12 Is Nothing OrElse cargos.ANO12 = 0 Then
                ano12ProgFaixaTextBox.Text = ""
            Else
                ano12ProgFaixaTextBox.Text = cargos.ANO12
            End If

            If cargos.ANO13 Is Nothing OrElse cargos.ANO13 = 0 Then
                ano13ProgFaixaTextBox.Text = ""
            Else
                ano13ProgFaixaTextBox.Text = cargos.ANO13
            End If

            If cargos.ANO14 Is Nothing OrElse cargos.ANO14 = 0 Then
                ano14ProgFaixaTextBox.Text = ""
            Else
                ano14ProgFaixaTextBox.Text = cargos.ANO14
            End If

            If cargos.ANO15 Is Nothing OrElse cargos.ANO15 = 0 Then
                ano15ProgFaixaTextBox.Text = ""
            Else
                ano15ProgFaixaTextBox.Text = cargos.ANO15
            End If

            If cargos.ANO16 Is Nothing OrElse cargos.ANO16 = 0 Then
                ano16ProgFaixaTextBox.Text = ""
            Else
                ano16ProgFaixaTextBox.Text = cargos.ANO16
            End If

            If cargos.ANO17 Is Nothing OrElse cargos.ANO17 = 0 Then
                ano17ProgFaixaTextBox.Text = ""
            Else
                ano17ProgFaixaTextBox.Text = cargos.ANO17
            End If

            If cargos.ANO18 Is Nothing OrElse cargos.ANO18 = 0 Then
                ano18ProgFaixaTextBox.Text = ""
            Else
                ano18ProgFaixaTextBox.Text = cargos.ANO18
            End If

            If cargos.ANO19 Is Nothing OrElse cargos.ANO19 = 0 Then
                ano19ProgFaixaTextBox.Text = ""
            Else
                ano19ProgFaixaTextBox.Text = cargos.ANO19
            End If

            If cargos.ANO20 Is Nothing OrElse cargos.ANO20 = 0 Then
                ano20ProgFaixaTextBox.Text = ""
            Else
                ano20ProgFaixaTextBox.Text = cargos.ANO20
            End If

            If cargos.ANO21 Is Nothing OrElse cargos.ANO21 = 0 Then
                ano21ProgFaixaTextBox.Text = ""
            Else
                ano21ProgFaixaTextBox.Text = cargos.ANO21
            End If

            If cargos.ANO22 Is Nothing OrElse cargos.ANO22 = 0 Then
                ano22ProgFaixaTextBox.Text = ""
            Else
                ano22ProgFaixaTextBox.Text = cargos.ANO22
            End If

            If cargos.ANO23 Is Nothing OrElse cargos.ANO23 = 0 Then
                ano23ProgFaixaTextBox.Text = ""
            Else
                ano23ProgFaixaTextBox.Text = cargos.ANO23
            End If

            If cargos.ANO24 Is Nothing OrElse cargos.ANO24 = 0 Then
                ano24ProgFaixaTextBox.Text = ""
            Else
                ano24ProgFaixaTextBox.Text = cargos.ANO24
            End If

            If cargos.ANO25 Is Nothing OrElse cargos.ANO25 = 0 Then
                ano25ProgFaixaTextBox.Text = ""
            Else
                ano25ProgFaixaTextBox.Text = cargos.ANO25
            End If

            If cargos.ANO26 Is Nothing OrElse cargos.ANO26 = 0 Then
                ano26ProgFaixaTextBox.Text = ""
            Else
                ano26ProgFaixaTextBox.Text = cargos.ANO26
            End If

            If cargos.ANO27 Is Nothing OrElse cargos.ANO27 = 0 Then
                ano27ProgFaixaTextBox.Text = ""
            Else
                ano27ProgFaixaTextBox.Text = cargos.ANO27
            End If

            If cargos.ANO28 Is Nothing OrElse cargos.ANO28 = 0 Then
                ano28ProgFaixaTextBox.Text = ""
            Else
                ano28ProgFaixaTextBox.Text = cargos.ANO28
            End If

            If cargos.ANO29 Is Nothing OrElse cargos.ANO29 = 0 Then
                ano29ProgFaixaTextBox.Text = ""
            Else
                ano29ProgFaixaTextBox.Text = cargos.ANO29
            End If

            If cargos.ANO30 Is Nothing OrElse cargos.ANO30 = 0 Then
                ano30ProgFaixaTextBox.Text = ""
            Else
                ano30ProgFaixaTextBox.Text = cargos.ANO30
            End If

            If cargos.ANO31 Is Nothing OrElse cargos.ANO31 = 0 Then
                ano31ProgFaixaTextBox.Text = ""
            Else
                ano31ProgFaixaTextBox.Text = cargos.ANO31
            End If

            If cargos.ANO32 Is Nothing OrElse cargos.ANO32 = 0 Then
                ano32ProgFaixaTextBox.Text = ""
            Else
                ano32ProgFaixaTextBox.Text = cargos.ANO32
            End If

            If cargos.ANO33 Is Nothing OrElse cargos.ANO33 = 0 Then
                ano33ProgFaixaTextBox.Text = ""
            Else
                ano33ProgFaixaTextBox.Text = cargos.ANO33
            End If

            If cargos.ANO34 Is Nothing OrElse cargos.ANO34 = 0 Then
                ano34ProgFaixaTextBox.Text = ""
            Else
                ano34ProgFaixaTextBox.Text = cargos.ANO34
            End If

            If cargos.ANO35 Is Nothing OrElse cargos.ANO35 = 0 Then
                ano35ProgFaixaTextBox.Text = ""
            Else
                ano35ProgFaixaTextBox.Text = cargos.ANO35
            End If

            If cargos.ANO36 Is Nothing OrElse cargos.ANO36 = 0 Then
                ano36ProgFaixaTextBox.Text = ""
            Else
                ano36ProgFaixaTextBox.Text = cargos.ANO36
            End If

            If cargos.ANO37 Is Nothing OrElse cargos.ANO37 = 0 Then
                ano37ProgFaixaTextBox.Text = ""
            Else
                ano37ProgFaixaTextBox.Text = cargos.ANO37
            End If

            If cargos.ANO38 Is Nothing OrElse cargos.ANO38 = 0 Then
                ano38ProgFaixaTextBox.Text = ""
            Else
                ano38ProgFaixaTextBox.Text = cargos.ANO38
            End If

            If cargos.ANO39 Is Nothing OrElse cargos.ANO39 = 0 Then
                ano39ProgFaixaTextBox.Text = ""
            Else
                ano39ProgFaixaTextBox.Text = cargos.ANO39
            End If

            If cargos.ANO40 Is Nothing OrElse cargos.ANO40 = 0 Then
                ano40ProgFaixaTextBox.Text = ""
            Else
                ' ANO40 is the last salary year slot. There is no loop, so each slot needs its own
                ' property, textbox and block here.
                ano40ProgFaixaTextBox.Text = cargos.ANO40
            End If

            ' In Visual Basic a Nothing string compares equal to "", so the first test alone
            ' already catches Nothing. Band labels are text and are shown exactly as stored.
            If cargos.Faixa1 = "" Or cargos.Faixa1 Is Nothing Then
                ' Or evaluates both sides, unlike OrElse. Neither side can throw here, so the
                ' result matches a short-circuit test and a Nothing label shows blank.
                faixa1ProgFaixaTextBox.Text = ""
            Else
                ' There is no Trim, so a label made only of spaces is not equal to "" and is shown
                ' as spaces. PROVIMENTO, by contrast, is trimmed before its test.
                faixa1ProgFaixaTextBox.Text = cargos.Faixa1
            End If

            ' Band boxes are filled independently of the year boxes, so band 2 can show a label
            ' while year 2 is blank, and the other way round.
            If cargos.Faixa2 = "" Or cargos.Faixa2 Is Nothing Then
                faixa2ProgFaixaTextBox.Text = ""
            Else
                faixa2ProgFaixaTextBox.Text = cargos.Faixa2
            End If

            If cargos.Faixa3 = "" Or cargos.Faixa3 Is Nothing Then
                faixa3ProgFaixaTextBox.Text = ""
            Else
                faixa3ProgFaixaTextBox.Text = cargos.Faixa3
            End If

            If cargos.Faixa4 = "" Or cargos.Faixa4 Is Nothing Then
                faixa4ProgFaixaTextBox.Text = ""
            Else
                faixa4ProgFaixaTextBox.Text = cargos.Faixa4
            End If

            If cargos.Faixa5 = "" Or cargos.Faixa5 Is Nothing Then
                faixa5ProgFaixaTextBox.Text = ""
            Else
                faixa5ProgFaixaTextBox.Text = cargos.Faixa5
            End If

            If cargos.Faixa6 = "" Or cargos.Faixa6 Is Nothing Then
                faixa6ProgFaixaTextBox.Text = ""
            Else
                faixa6ProgFaixaTextBox.Text = cargos.Faixa6
            End If

            If cargos.Faixa7 = "" Or cargos.Faixa7 Is Nothing Then
                faixa7ProgFaixaTextBox.Text = ""
            Else
                faixa7ProgFaixaTextBox.Text = cargos.Faixa7
            End If

            If cargos.Faixa8 = "" Or cargos.Faixa8 Is Nothing Then
                faixa8ProgFaixaTextBox.Text = ""
            Else
                faixa8ProgFaixaTextBox.Text = cargos.Faixa8
            End If

            If cargos.Faixa9 = "" Or cargos.Faixa9 Is Nothing Then
                faixa9ProgFaixaTextBox.Text = ""
            Else
                faixa9ProgFaixaTextBox.Text = cargos.Faixa9
            End If

            If cargos.Faixa10 = "" Or cargos.Faixa10 Is Nothing Then
                faixa10ProgFaixaTextBox.Text = ""
            Else
                faixa10ProgFaixaTextBox.Text = cargos.Faixa10
            End If

            If cargos.Faixa11 = "" Or cargos.Faixa11 Is Nothing Then
                faixa11ProgFaixaTextBox.Text = ""
            Else
                faixa11ProgFaixaTextBox.Text = cargos.Faixa11
            End If

            If cargos.Faixa12 = "" Or cargos.Faixa12 Is Nothing Then
                faixa12ProgFaixaTextBox.Text = ""
            Else
                faixa12ProgFaixaTextBox.Text = cargos.Faixa12
            End If

            If cargos.Faixa13 = "" Or cargos.Faixa13 Is Nothing Then
                faixa13ProgFaixaTextBox.Text = ""
            Else
                faixa13ProgFaixaTextBox.Text = cargos.Faixa13
            End If

            If cargos.Faixa14 = "" Or cargos.Faixa14 Is Nothing Then
                faixa14ProgFaixaTextBox.Text = ""
            Else
                faixa14ProgFaixaTextBox.Text = cargos.Faixa14
            End If

            If cargos.Faixa15 = "" Or cargos.Faixa15 Is Nothing Then
                faixa15ProgFaixaTextBox.Text = ""
            Else
                faixa15ProgFaixaTextBox.Text = cargos.Faixa15
            End If

            If cargos.Faixa16 = "" Or cargos.Faixa16 Is Nothing Then
                faixa16ProgFaixaTextBox.Text = ""
            Else
                faixa16ProgFaixaTextBox.Text = cargos.Faixa16
            End If

            If cargos.Faixa17 = "" Or cargos.Faixa17 Is Nothing Then
                faixa17ProgFaixaTextBox.Text = ""
            Else
                faixa17ProgFaixaTextBox.Text = cargos.Faixa17
            End If

            If cargos.Faixa18 = "" Or cargos.Faixa18 Is Nothing Then
                faixa18ProgFaixaTextBox.Text = ""
            Else
                faixa18ProgFaixaTextBox.Text = cargos.Faixa18
            End If

            If cargos.Faixa19 = "" Or cargos.Faixa19 Is Nothing Then
                faixa19ProgFaixaTextBox.Text = ""
            Else
                faixa19ProgFaixaTextBox.Text = cargos.Faixa19
            End If

            If cargos.Faixa20 = "" Or cargos.Faixa20 Is Nothing Then
                faixa20ProgFaixaTextBox.Text = ""
            Else
                faixa20ProgFaixaTextBox.Text = cargos.Faixa20
            End If

            If cargos.Faixa21 = "" Or cargos.Faixa21 Is Nothing Then
                faixa21ProgFaixaTextBox.Text = ""
            Else
                faixa21ProgFaixaTextBox.Text = cargos.Faixa21
            End If

            If cargos.Faixa22 = "" Or cargos.Faixa22 Is Nothing Then
                faixa22ProgFaixaTextBox.Text = ""
            Else
                faixa22ProgFaixaTextBox.Text = cargos.Faixa22
            End If

            If cargos.Faixa23 = "" Or cargos.Faixa23 Is Nothing Then
                faixa23ProgFaixaTextBox.Text = ""
            Else
                faixa23ProgFaixaTextBox.Text = cargos.Faixa23
            End If

            If cargos.Faixa24 = "" Or cargos.Faixa24 Is Nothing Then
                faixa24ProgFaixaTextBox.Text = ""
            Else
                faixa24ProgFaixaTextBox.Text = cargos.Faixa24
            End If

            If cargos.Faixa25 = "" Or cargos.Faixa25 Is Nothing Then
                faixa25ProgFaixaTextBox.Text = ""
            Else
                faixa25ProgFaixaTextBox.Text = cargos.Faixa25
            End If

            If cargos.Faixa26 = "" Or cargos.Faixa26 Is Nothing Then
                faixa26ProgFaixaTextBox.Text = ""
            Else
                faixa26ProgFaixaTextBox.Text = cargos.Faixa26
            End If

            If cargos.Faixa27 = "" Or cargos.Faixa27 Is Nothing Then
                faixa27ProgFaixaTextBox.Text = ""
            Else
                faixa27ProgFaixaTextBox.Text = cargos.Faixa27
            End If

            If cargos.Faixa28 = "" Or cargos.Faixa28 Is Nothing Then
                faixa28ProgFaixaTextBox.Text = ""
            Else
                faixa28ProgFaixaTextBox.Text = cargos.Faixa28
            End If

            If cargos.Faixa29 = "" Or cargos.Faixa29 Is Nothing Then
                faixa29ProgFaixaTextBox.Text = ""
            Else
                faixa29ProgFaixaTextBox.Text = cargos.Faixa29
            End If

            If cargos.Faixa30 = "" Or cargos.Faixa30 Is Nothing Then
                faixa30ProgFaixaTextBox.Text = ""
            Else
                faixa30ProgFaixaTextBox.Text = cargos.Faixa30
            End If

            If cargos.Faixa31 = "" Or cargos.Faixa31 Is Nothing Then
                faixa31ProgFaixaTextBox.Text = ""
            Else
                faixa31ProgFaixaTextBox.Text = cargos.Faixa31
            End If

            If cargos.Faixa32 = "" Or cargos.Faixa32 Is Nothing Then
                faixa32ProgFaixaTextBox.Text = ""
            Else
                faixa32ProgFaixaTextBox.Text = cargos.Faixa32
            End If

            If cargos.Faixa33 = "" Or cargos.Faixa33 Is Nothing Then
                faixa33ProgFaixaTextBox.Text = ""
            Else
                faixa33ProgFaixaTextBox.Text = cargos.Faixa33
            End If

            If cargos.Faixa34 = "" Or cargos.Faixa34 Is Nothing Then
                faixa34ProgFaixaTextBox.Text = ""
            Else
                faixa34ProgFaixaTextBox.Text = cargos.Faixa34
            End If

            If cargos.Faixa35 = "" Or cargos.Faixa35 Is Nothing Then
                faixa35ProgFaixaTextBox.Text = ""
            Else
                faixa35ProgFaixaTextBox.Text = cargos.Faixa35
            End If

            If cargos.Faixa36 = "" Or cargos.Faixa36 Is Nothing Then
                faixa36ProgFaixaTextBox.Text = ""
            Else
                faixa36ProgFaixaTextBox.Text = cargos.Faixa36
            End If

            If cargos.Faixa37 = "" Or cargos.Faixa37 Is Nothing Then
                faixa37ProgFaixaTextBox.Text = ""
            Else
                faixa37ProgFaixaTextBox.Text = cargos.Faixa37
            End If

            If cargos.Faixa38 = "" Or cargos.Faixa38 Is Nothing Then
                faixa38ProgFaixaTextBox.Text = ""
            Else
                faixa38ProgFaixaTextBox.Text = cargos.Faixa38
            End If

            If cargos.Faixa39 = "" Or cargos.Faixa39 Is Nothing Then
                faixa39ProgFaixaTextBox.Text = ""
            Else
                faixa39ProgFaixaTextBox.Text = cargos.Faixa39
            End If

            If cargos.Faixa40 = "" Or cargos.Faixa40 Is Nothing Then
                faixa40ProgFaixaTextBox.Text = ""
            Else
                ' Faixa40 closes the salary band slots, matching the 40 salary year slots above.
                faixa40ProgFaixaTextBox.Text = cargos.Faixa40
            End If

            ' A progression percentage of 0 is treated like a missing one and shown blank.
            If cargos.PORC Is Nothing OrElse cargos.PORC = 0 Then
                porcentagemProgFaixaTextBox.Text = ""
            Else
                ' PORC is converted to text without FormatNumber, so a non-zero percentage shows
                ' with no fixed decimals, unlike the employer rate.
                porcentagemProgFaixaTextBox.Text = cargos.PORC
            End If

            ' Hourly progression follows the same blank-on-zero and blank-on-empty rules as salary
            ' progression. It has 35 year slots and 35 band slots, against 40 of each for salary
            ' bands.
            If cargos.PHAno1 Is Nothing OrElse cargos.PHAno1 = 0 Then
                ano1ProgHorTextBox.Text = ""
            Else
                ' Each PHAnon property feeds the anonProgHorTextBox with the same n, using the
                ' same implicit conversion as the salary year slots.
                ano1ProgHorTextBox.Text = cargos.PHAno1
            End If

            If cargos.PHAno2 Is Nothing OrElse cargos.PHAno2 = 0 Then
                ano2ProgHorTextBox.Text = ""
            Else
                ano2ProgHorTextBox.Text = cargos.PHAno2
            End If

            If cargos.PHAno3 Is Nothing OrElse cargos.PHAno3 = 0 Then
                ano3ProgHorTextBox.Text = ""
            Else
                ano3ProgHorTextBox.Text = cargos.PHAno3
            End If

            If cargos.PHAno4 Is Nothing OrElse cargos.PHAno4 = 0 Then
                ano4ProgHorTextBox.Text = ""
            Else
                ano4ProgHorTextBox.Text = cargos.PHAno4
            End If

            If cargos.PHAno5 Is Nothing OrElse cargos.PHAno5 = 0 Then
                ano5ProgHorTextBox.Text = ""
            Else
                ano5ProgHorTextBox.Text = cargos.PHAno5
            End If

            If cargos.PHAno6 Is Nothing OrElse cargos.PHAno6 = 0 Then
                ano6ProgHorTextBox.Text = ""
            Else
                ano6ProgHorTextBox.Text = cargos.PHAno6
            End If

            If cargos.PHAno7 Is Nothing OrElse cargos.PHAno7 = 0 Then
                ano7ProgHorTextBox.Text = ""
            Else
                ano7ProgHorTextBox.Text = cargos.PHAno7
            End If

            If cargos.PHAno8 Is Nothing OrElse cargos.PHAno8 = 0 Then
                ano8ProgHorTextBox.Text = ""
            Else
                ano8ProgHorTextBox.Text = cargos.PHAno8
            End If

            If cargos.PHAno9 Is Nothing OrElse cargos.PHAno9 = 0 Then
                ano9ProgHorTextBox.Text = ""
            Else
                ano9ProgHorTextBox.Text = cargos.PHAno9
            End If

            If cargos.PHAno10 Is Nothing OrElse cargos.PHAno10 = 0 Then
                ano10ProgHorTextBox.Text = ""
            Else
                ano10ProgHorTextBox.Text = cargos.PHAno10
            End If

            If cargos.PHAno11 Is Nothing OrElse cargos.PHAno11 = 0 Then
                ano11ProgHorTextBox.Text = ""
            Else
                ano11ProgHorTextBox.Text = cargos.PHAno11
            End If

            If cargos.PHAno12 Is Nothing OrElse cargos.PHAno12 = 0 Then
                ano12ProgHorTextBox.Text = ""
            Else
                ano12ProgHorTextBox.Text = cargos.PHAno12
            End If

            If cargos.PHAno13 Is Nothing OrElse cargos.PHAno13 = 0 Then
                ano13ProgHorTextBox.Text = ""
            Else
                ano13ProgHorTextBox.Text = cargos.PHAno13
            End If

            If cargos.PHAno14 Is Nothing OrElse cargos.PHAno14 = 0 Then
                ano14ProgHorTextBox.Text = ""
            Else
                ano14ProgHorTextBox.Text = cargos.PHAno14
            End If

            If cargos.PHAno15 Is Nothing OrElse cargos.PHAno15 = 0 Then
                ano15ProgHorTextBox.Text = ""
            Else
                ano15ProgHorTextBox.Text = cargos.PHAno15
            End If

            If cargos.PHAno16 Is Nothing OrElse cargos.PHAno16 = 0 Then
                ano16ProgHorTextBox.Text = ""
            Else
                ano16ProgHorTextBox.Text = cargos.PHAno16
            End If

            If cargos.PHAno17 Is Nothing OrElse cargos.PHAno17 = 0 Then
                ano17ProgHorTextBox.Text = ""
            Else
                ano17ProgHorTextBox.Text = cargos.PHAno17
            End If

            If cargos.PHAno18 Is Nothing OrElse cargos.PHAno18 = 0 Then
                ano18ProgHorTextBox.Text = ""
            Else
                ano18ProgHorTextBox.Text = cargos.PHAno18
            End If

            If cargos.PHAno19 Is Nothing OrElse cargos.PHAno19 = 0 Then
                ano19ProgHorTextBox.Text = ""
            Else
                ano19ProgHorTextBox.Text = cargos.PHAno19
            End If

            If cargos.PHAno20 Is Nothing OrElse cargos.PHAno20 = 0 Then
                ano20ProgHorTextBox.Text = ""
            Else
                ano20ProgHorTextBox.Text = cargos.PHAno20
            End If

            If cargos.PHAno21 Is Nothing OrElse cargos.PHAno21 = 0 Then
                ano21ProgHorTextBox.Text = ""
            Else
                ano21ProgHorTextBox.Text = cargos.PHAno21
            End If

            If cargos.PHAno22 Is Nothing OrElse cargos.PHAno22 = 0 Then
                ano22ProgHorTextBox.Text = ""
            Else
                ano22ProgHorTextBox.Text = cargos.PHAno22
            End If

            If cargos.PHAno23 Is Nothing OrElse cargos.PHAno23 = 0 Then
                ano23ProgHorTextBox.Text = ""
            Else
                ano23ProgHorTextBox.Text = cargos.PHAno23
            End If
            If cargos.PHAno24 Is Nothing OrElse cargos.PHAno24 = 0 Then
                ano24ProgHorTextBox.Text = ""
            Else
                ano24ProgHorTextBox.Text = cargos.PHAno24
            End If

            If cargos.PHAno25 Is Nothing OrElse cargos.PHAno25 = 0 Then
                ano25ProgHorTextBox.Text = ""
            Else
                ano25ProgHorTextBox.Text = cargos.PHAno25
            End If

            If cargos.PHAno26 Is Nothing OrElse cargos.PHAno26 = 0 Then
                ano26ProgHorTextBox.Text = ""
            Else
                ano26ProgHorTextBox.Text = cargos.PHAno26
            End If

            If cargos.PHAno27 Is Nothing OrElse cargos.PHAno27 = 0 Then
                ano27ProgHorTextBox.Text = ""
            Else
                ano27ProgHorTextBox.Text = cargos.PHAno27
            End If

            If cargos.PHAno28 Is Nothing OrElse cargos.PHAno28 = 0 Then
                ano28ProgHorTextBox.Text = ""
            Else
                ano28ProgHorTextBox.Text = cargos.PHAno28
            End If

            If cargos.PHAno29 Is Nothing OrElse cargos.PHAno29 = 0 Then
                ano29ProgHorTextBox.Text = ""
            Else
                ano29ProgHorTextBox.Text = cargos.PHAno29
            End If

            If cargos.PHAno30 Is Nothing OrElse cargos.PHAno30 = 0 Then
                ano30ProgHorTextBox.Text = ""
            Else
                ano30ProgHorTextBox.Text = cargos.PHAno30
            End If

            If cargos.PHAno31 Is Nothing OrElse cargos.PHAno31 = 0 Then
                ano31ProgHorTextBox.Text = ""
            Else
                ano31ProgHorTextBox.Text = cargos.PHAno31
            End If

            If cargos.PHAno32 Is Nothing OrElse cargos.PHAno32 = 0 Then
                ano32ProgHorTextBox.Text = ""
            Else
                ano32ProgHorTextBox.Text = cargos.PHAno32
            End If

            If cargos.PHAno33 Is Nothing OrElse cargos.PHAno33 = 0 Then
                ano33ProgHorTextBox.Text = ""
            Else
                ano33ProgHorTextBox.Text = cargos.PHAno33
            End If

            If cargos.PHAno34 Is Nothing OrElse cargos.PHAno34 = 0 Then
                ano34ProgHorTextBox.Text = ""
            Else
                ano34ProgHorTextBox.Text = cargos.PHAno34
            End If

            If cargos.PHAno35 Is Nothing OrElse cargos.PHAno35 = 0 Then
                ano35ProgHorTextBox.Text = ""
            Else
                ' PHAno35 is the last hourly year slot filled here. No hourly year slot past 35 is
                ' touched by this method.
                ano35ProgHorTextBox.Text = cargos.PHAno35
            End If

            ' Hourly band labels use the same Nothing-or-empty test as salary bands, so an
            ' all-space label is still shown as spaces.
            If cargos.PHFX1 = "" Or cargos.PHFX1 Is Nothing Then
                faixa1ProgHorTextBox.Text = ""
            Else
                faixa1ProgHorTextBox.Text = cargos.PHFX1
            End If

            If cargos.PHFX2 = "" Or cargos.PHFX2 Is Nothing Then
                faixa2ProgHorTextBox.Text = ""
            Else
                faixa2ProgHorTextBox.Text = cargos.PHFX2
            End If

            If cargos.PHFX3 = "" Or cargos.PHFX3 Is Nothing Then
                faixa3ProgHorTextBox.Text = ""
            Else
                faixa3ProgHorTextBox.Text = cargos.PHFX3
            End If

            If cargos.PHFX4 = "" Or cargos.PHFX4 Is Nothing Then
                faixa4ProgHorTextBox.Text = ""
            Else
                faixa4ProgHorTextBox.Text = cargos.PHFX4
            End If

            If cargos.PHFX5 = "" Or cargos.PHFX5 Is Nothing Then
                faixa5ProgHorTextBox.Text = ""
            Else
                faixa5ProgHorTextBox.Text = cargos.PHFX5
            End If

            If cargos.PHFX6 = "" Or cargos.PHFX6 Is Nothing Then
                faixa6ProgHorTextBox.Text = ""
            Else
                faixa6ProgHorTextBox.Text = cargos.PHFX6
            End If

            If cargos.PHFX7 = "" Or cargos.PHFX7 Is Nothing Then
                faixa7ProgHorTextBox.Text = ""
            Else
                faixa7ProgHorTextBox.Text = cargos.PHFX7
            End If

            If cargos.PHFX8 = "" Or cargos.PHFX8 Is Nothing Then
                faixa8ProgHorTextBox.Text = ""
            Else
                faixa8ProgHorTextBox.Text = cargos.PHFX8
            End If

            If cargos.PHFX9 = "" Or cargos.PHFX9 Is Nothing Then
                faixa9ProgHorTextBox.Text = ""
            Else
                faixa9ProgHorTextBox.Text = cargos.PHFX9
            End If

            If cargos.PHFX10 = "" Or cargos.PHFX10 Is Nothing Then
                faixa10ProgHorTextBox.Text = ""
            Else
                faixa10ProgHorTextBox.Text = cargos.PHFX10
            End If

            If cargos.PHFX11 = "" Or cargos.PHFX11 Is Nothing Then
                faixa11ProgHorTextBox.Text = ""
            Else
                faixa11ProgHorTextBox.Text = cargos.PHFX11
            End If

            If cargos.PHFX12 = "" Or cargos.PHFX12 Is Nothing Then
                faixa12ProgHorTextBox.Text = ""
            Else
                faixa12ProgHorTextBox.Text = cargos.PHFX12
            End If

            If cargos.PHFX13 = "" Or cargos.PHFX13 Is Nothing Then
                faixa13ProgHorTextBox.Text = ""
            Else
                faixa13ProgHorTextBox.Text = cargos.PHFX13
            End If

            If cargos.PHFX14 = "" Or cargos.PHFX14 Is Nothing Then
                faixa14ProgHorTextBox.Text = ""
            Else
                faixa14ProgHorTextBox.Text = cargos.PHFX14
            End If

            If cargos.PHFX15 = "" Or cargos.PHFX15 Is Nothing Then
                faixa15ProgHorTextBox.Text = ""
            Else
                faixa15ProgHorTextBox.Text = cargos.PHFX15
            End If

            If cargos.PHFX16 = "" Or cargos.PHFX16 Is Nothing Then
                faixa16ProgHorTextBox.Text = ""
            Else
                faixa16ProgHorTextBox.Text = cargos.PHFX16
            End If

            If cargos.PHFX17 = "" Or cargos.PHFX17 Is Nothing Then
                faixa17ProgHorTextBox.Text = ""
            Else
                faixa17ProgHorTextBox.Text = cargos.PHFX17
            End If

            If cargos.PHFX18 = "" Or cargos.PHFX18 Is Nothing Then
                faixa18ProgHorTextBox.Text = ""
            Else
                faixa18ProgHorTextBox.Text = cargos.PHFX18
            End If

            If cargos.PHFX19 = "" Or cargos.PHFX19 Is Nothing Then
                faixa19ProgHorTextBox.Text = ""
            Else
                faixa19ProgHorTextBox.Text = cargos.PHFX19
            End If

            If cargos.PHFX20 = "" Or cargos.PHFX20 Is Nothing Then
                faixa20ProgHorTextBox.Text = ""
            Else
                faixa20ProgHorTextBox.Text = cargos.PHFX20
            End If

            If cargos.PHFX21 = "" Or cargos.PHFX21 Is Nothing Then
                faixa21ProgHorTextBox.Text = ""
            Else
                faixa21ProgHorTextBox.Text = cargos.PHFX21
            End If

            If cargos.PHFX22 = "" Or cargos.PHFX22 Is Nothing Then
                faixa22ProgHorTextBox.Text = ""
            Else
                faixa22ProgHorTextBox.Text = cargos.PHFX22
            End If

            If cargos.PHFX23 = "" Or cargos.PHFX23 Is Nothing Then
                faixa23ProgHorTextBox.Text = ""
            Else
                faixa23ProgHorTextBox.Text = cargos.PHFX23
            End If

            If cargos.PHFX24 = "" Or cargos.PHFX24 Is Nothing Then
                faixa24ProgHorTextBox.Text = ""
            Else
                faixa24ProgHorTextBox.Text = cargos.PHFX24
            End If

            If cargos.PHFX25 = "" Or cargos.PHFX25 Is Nothing Then
                faixa25ProgHorTextBox.Text = ""
            Else
                faixa25ProgHorTextBox.Text = cargos.PHFX25
            End If

            If cargos.PHFX26 = "" Or cargos.PHFX26 Is Nothing Then
                faixa26ProgHorTextBox.Text = ""
            Else
                faixa26ProgHorTextBox.Text = cargos.PHFX26
            End If

            If cargos.PHFX27 = "" Or cargos.PHFX27 Is Nothing Then
                faixa27ProgHorTextBox.Text = ""
            Else
                faixa27ProgHorTextBox.Text = cargos.PHFX27
            End If

            If cargos.PHFX28 = "" Or cargos.PHFX28 Is Nothing Then
                faixa28ProgHorTextBox.Text = ""
            Else
                faixa28ProgHorTextBox.Text = cargos.PHFX28
            End If

            If cargos.PHFX29 = "" Or cargos.PHFX29 Is Nothing Then
                faixa29ProgHorTextBox.Text = ""
            Else
                faixa29ProgHorTextBox.Text = cargos.PHFX29
            End If

            If cargos.PHFX30 = "" Or cargos.PHFX30 Is Nothing Then
                faixa30ProgHorTextBox.Text = ""
            Else
                faixa30ProgHorTextBox.Text = cargos.PHFX30
            End If

            If cargos.PHFX31 = "" Or cargos.PHFX31 Is Nothing Then
                faixa31ProgHorTextBox.Text = ""
            Else
                faixa31ProgHorTextBox.Text = cargos.PHFX31
            End If

            If cargos.PHFX32 = "" Or cargos.PHFX32 Is Nothing Then
                faixa32ProgHorTextBox.Text = ""
            Else
                faixa32ProgHorTextBox.Text = cargos.PHFX32
            End If

            If cargos.PHFX33 = "" Or cargos.PHFX33 Is Nothing Then
                faixa33ProgHorTextBox.Text = ""
            Else
                faixa33ProgHorTextBox.Text = cargos.PHFX33
            End If

            If cargos.PHFX34 = "" Or cargos.PHFX34 Is Nothing Then
                faixa34ProgHorTextBox.Text = ""
            Else
                faixa34ProgHorTextBox.Text = cargos.PHFX34
            End If

            If cargos.PHFX35 = "" Or cargos.PHFX35 Is Nothing Then
                faixa35ProgHorTextBox.Text = ""
            Else
                ' PHFX35 closes the hourly band slots, matching the 35 hourly year slots in count.
                faixa35ProgHorTextBox.Text = cargos.PHFX35
            End If

            ' The vacancy history is fetched by CODFUN and its Count is read without a Nothing
            ' test, so ListHistorico must return a list. The result stays in historicoList, which
            ' the grid below is bound to.
            historicoList = New Business.HistoricoVagasBusiness().ListHistorico(cargos.CODFUN)

            ' Both branches clear the history entry fields and set IdHistorico back to 0, whatever
            ' the list holds. Only the grid binding differs between them.
            If historicoList.Count > 0 Then

                ' Binding the list object itself means the grid and historicoList refer to the
                ' same rows after this load.
                historicoGridControl.DataSource = historicoList
                historicoGridControl.RefreshDataSource()

                ' LimparHistoricoVagas empties the controls in cadastroHistoricoGroupBox, so an
                ' entry partly typed for the previous position does not carry over.
                LimparHistoricoVagas()
                ' Resetting IdHistorico on every load means no history id from the previous
                ' position survives into this one.
                IdHistorico = 0

            Else

                ' Here clearing comes before unbinding, the reverse of the other branch. Both
                ' branches end in the same field state.
                LimparHistoricoVagas()
                ' With no history rows the grid is unbound, so the previous position's history
                ' disappears from view.
                historicoGridControl.DataSource = Nothing
                IdHistorico = 0

            End If

            ' When GeraAudesp is Nothing the checkbox is left as it was, keeping whatever the
            ' previous load or the user set. Otherwise the stored value is assigned directly as a
            ' CheckState and has to be one the enum defines.
            If cargos.GeraAudesp Is Nothing Then
            Else
                ' The enum assignment works through implicit conversion, with Unchecked as 0,
                ' Checked as 1 and Indeterminate as 2. A stored 1 therefore checks the box, while
                ' 2 shows the mixed state.
                geraAudespCheckBox.CheckState = cargos.GeraAudesp
            End If
            ' CodigoTCE is copied as it is, with no Nothing test. A missing code leaves the box
            ' empty.
            codigoTCETextBox.Text = cargos.CodigoTCE
            ' An empty CargoPolitico means no selection. Otherwise it is a 1-based code converted
            ' implicitly, so "2" selects index 1.
            If cargos.CargoPolitico = "" Then
                ' A Nothing CargoPolitico also lands here, because Visual Basic treats a Nothing
                ' string as equal to "" in this comparison.
                cargoPoliticoComboBox.SelectedIndex = -1
            Else
                ' Trace: "1" gives index 0 and "3" gives index 2. The string must be a whole
                ' number within the item count, or the conversion or the ComboBox raises an
                ' exception.
                cargoPoliticoComboBox.SelectedIndex = cargos.CargoPolitico - 1
            End If

            ' Monthly and weekly hours of 0 are shown blank, the same as a missing value.
            If cargos.HORAS_MEN Is Nothing OrElse cargos.HORAS_MEN = 0 Then
                jornadaMensalTextBox.Text = ""
            Else
                ' Only a non-zero monthly figure reaches here, converted to text implicitly, so
                ' 200 shows as "200".
                jornadaMensalTextBox.Text = cargos.HORAS_MEN
            End If

            If cargos.HORAS_SEM Is Nothing OrElse cargos.HORAS_SEM = 0 Then
                jornadaSemanalTextBox.Text = ""
            Else
                ' Weekly hours are filled independently of monthly hours. A blank weekly box can
                ' sit beside a filled monthly one.
                jornadaSemanalTextBox.Text = cargos.HORAS_SEM
            End If

            ' The vacancy count is written to its box before AtualizaVagas and VerificaVagas run,
            ' and after the department grid has been loaded. Both calls therefore run with this
            ' record's count and departments already in place.
            vagasTextBox.Text = If(cargos.Vagas Is Nothing, "", CStr(cargos.Vagas))
            ' AtualizaVagas sums this position's history when any exists. Creation of 10, an
            ' increase of 5 and extinction of 2 give 13, which replaces the stored count just
            ' written. With no history, or a code of 0, it returns early and the stored Vagas
            ' stays shown.
            AtualizaVagas()
            ' VerificaVagas has to follow AtualizaVagas because it reads the box's final value.
            ' With 13 vacancies and 15 active employees the count turns red. A blank box gives 0
            ' through Val and stays in the normal colour. Either way the colour left by the
            ' previous record is replaced.
            VerificaVagas()

            ' Only 1 and 2 select a regime. Any other value checks neither radio button here, so
            ' whichever button was checked before this call stays checked.
            If cargos.Regime = 1 Then
                ' If both regime buttons share one container with automatic checking, checking
                ' cltRadioButton unchecks estatutarioRadioButton, so only one regime shows at a
                ' time.
                cltRadioButton.Checked = True
            ElseIf cargos.Regime = 2 Then
                ' Regime 2 checks estatutarioRadioButton. As with code 1, no branch unchecks the
                ' other button directly.
                estatutarioRadioButton.Checked = True
            End If

            ' TipoCargo is a 1-based code, so 1 selects the first item. Nothing clears the
            ' selection.
            If cargos.TipoCargo Is Nothing Then
                tipoCargoComboBox.SelectedIndex = -1
            Else
                ' Trace: TipoCargo 1 selects index 0. A stored 0 gives -1 and clears the
                ' selection. A code beyond the item count makes SelectedIndex raise an
                ' ArgumentOutOfRangeException.
                tipoCargoComboBox.SelectedIndex = cargos.TipoCargo - 1
            End If

            ' Escolaridade follows the same 1-based rule as the other coded lists. Nothing clears
            ' the selection.
            If cargos.Escolaridade Is Nothing Then
                escolaridadeComboBox.SelectedIndex = -1
            Else
                ' Escolaridade 5 selects index 4. A stored 0 gives -1 and clears the selection,
                ' just as it does for TipoCargo.
                escolaridadeComboBox.SelectedIndex = cargos.Escolaridade - 1
            End If

            If cargos.ExercicioAtividade Is Nothing Then
                ' A missing activity value clears the selection before the special -1 case below
                ' is considered.
                exercicioAtividadeComboBox.SelectedIndex = -1
            Else
                ' A stored -1 means no selection and maps straight to -1. Subtracting one from it
                ' would give -2, which a ComboBox rejects with an exception. Any other value is a
                ' 1-based code, so 4 selects index 3.
                If cargos.ExercicioAtividade = -1 Then
                    exercicioAtividadeComboBox.SelectedIndex = -1
                Else
                    ' Trace: ExercicioAtividade 1 gives index 0. A stored 0 gives -1 and clears
                    ' the box without needing the special branch above.
                    exercicioAtividadeComboBox.SelectedIndex = cargos.ExercicioAtividade - 1
                End If
            End If

            ' Codes 1, 2 and 3 map to the three kinds of registration. Any other value leaves the
            ' radio buttons as they were before the call.
            If cargos.TipoCadastro = 1 Then
                ' If these three buttons share one container with automatic checking, checking one
                ' unchecks the others, so the loaded code decides the registration type shown.
                funcaoRadioButton.Checked = True
            ElseIf cargos.TipoCadastro = 2 Then
                cargoRadioButton.Checked = True
            ElseIf cargos.TipoCadastro = 3 Then
                ' Code 3 checks beneficioPrevidenciarioRadioButton. Codes 1 and 2 are tested
                ' first, so exactly one button is set for any of the three codes.
                beneficioPrevidenciarioRadioButton.Checked = True
            End If

            ' Same rule as GeraAudesp: a Nothing Confianca leaves the checkbox's current state in
            ' place instead of clearing it.
            If cargos.Confianca Is Nothing Then
            Else
                ' The stored value is unwrapped into Checked, so True checks the box and False
                ' unchecks it. Only Nothing keeps the old state.
                funcaoConfiancaCheckBox.Checked = cargos.Confianca
            End If

            If cargos.DtVigencia Is Nothing Then
                ' A missing start date shows blank, so the previous record's date does not remain.
                dataVigenciaTextBox.Text = ""
            Else
                ' The value is copied through an implicit conversion to text with no explicit
                ' format applied.
                dataVigenciaTextBox.Text = cargos.DtVigencia
            End If

            ' A Nothing Responsavel leaves the checkbox as it was; only a stored value changes it.
            If cargos.Responsavel Is Nothing Then
            Else
                ' True checks responsavelEntidadeCheckBox and False unchecks it. The value is set
                ' independently of funcaoConfiancaCheckBox above.
                responsavelEntidadeCheckBox.Checked = cargos.Responsavel
            End If

            ' The notes are copied with no Nothing test. A missing note leaves the box empty.
            observacaoTextBox.Text = cargos.observacao

            ' AcumCargo is 1-based, so 2 selects index 1. Nothing clears the selection.
            If cargos.AcumCargo Is Nothing Then
                acumuloCargoComboBox.SelectedIndex = -1
            Else
                ' Trace: AcumCargo 1 selects index 0. A stored 0 gives -1 and clears the
                ' selection, while a code beyond the list raises an exception.
                acumuloCargoComboBox.SelectedIndex = cargos.AcumCargo - 1
            End If

            ' DedicExcl drives dedicacaoExclusivaComboBox with the same exact, case-sensitive test
            ' against "S" and "N" as the earlier Sim/Não lists.
            If cargos.DedicExcl = "S" Then
                dedicacaoExclusivaComboBox.Text = "Sim"
            ElseIf cargos.DedicExcl = "N" Then
                dedicacaoExclusivaComboBox.Text = "Não"
            Else
                dedicacaoExclusivaComboBox.SelectedIndex = -1
            End If

            ' ContagemEsp is 1-based, so 1 selects index 0. Nothing clears the selection.
            If cargos.ContagemEsp Is Nothing Then
                contagemEspecialComboBox.SelectedIndex = -1
            Else
                ' Trace: ContagemEsp 2 selects index 1. A stored 0 gives -1 and clears the
                ' selection, and a code past the item count raises an exception.
                contagemEspecialComboBox.SelectedIndex = cargos.ContagemEsp - 1
            End If

        End If

    End Sub

End Class

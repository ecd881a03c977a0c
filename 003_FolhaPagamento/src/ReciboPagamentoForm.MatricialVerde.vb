' Prints pay slips for Ano and Mes to the printer chosen in impressoraComboBox, two to a sheet,
' through the VB6 Printer compatibility object. Matricial_Verde first turns the form's order and
' range controls into the SQL fragment strOrdem and loads the matching rows with
' VerificaOrdemSelecionada. It then narrows them by funcionariosSelecionados once
' SelecaoFuncionariosMatricial has run. For each row it draws a header, the calculation items with
' reference, hours and value columns, totals, net pay and a row of six bases, fetching every
' figure from the business classes as it goes. Rows alternate between the top and bottom half of a
' sheet, and EndDoc closes each sheet. The method shares the class fields reciboList,
' funcionariosSelecionados, consultaCalculoList, itemList and MesAtual, and passes Ano and Mes to
' every lookup.
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks
Imports Stimulsoft.Shared
Imports Stimulsoft.Report
Imports Business
Imports DevExpress.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.Globalization.CultureInfo

Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as one pass over the form's current control state: build strOrdem, load reciboList,
    ''' filter it, then print on each printer whose DeviceName equals impressoraComboBox.Text. If no
    ''' printer name matches, or reciboList comes back empty, nothing is printed and no message is
    ''' shown. The department check further down leaves with Exit Function, which skips the Catch
    ''' entirely.
    ''' </summary>
    Function Matricial_Verde()
        ' Any exception inside ends the run in the Catch below, which shows the error and ends the
        ' open sheet. Sheets already
        ' ended stay printed. Causes include range text that is not numeric and a missing lookup
        ' row.
        Dim impressoraAtual As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer = Nothing
        ' impressoraAtual is declared outside the Try so the Catch can end the open sheet of the
        ' last matched printer. It stays Nothing when the error comes before any printer is
        ' matched, and then the Catch only shows the message.
        Try

            ' Cleared before SelecaoFuncionariosMatricial runs, so a selection left over from an
            ' earlier print cannot filter this one. If it is still Nothing after that call, every
            ' row the query returns is kept.
            funcionariosSelecionados = Nothing
            ' Emptied at the start and then replaced by the query result, so rows from a previous
            ' run never reach the print loop.
            reciboList.Clear()
            ' The company row supplies the name, address, complement, CEP and CNPJ for the header.
            ' It is read once per run, so every slip printed in one run carries the same header
            ' text.
            Dim firmaAtual As Business.Firma = New FirmaBusiness().GetFirmaSemBrazao()
            Dim firma As String = firmaAtual.Nome
            ' Point size used for every Font created in this method, whatever the face, whether
            ' 10cpi or 12cpi, bold or plain.
            Dim tamanho_fonte As Integer = 7
            If tamanho_fonte = 0 Then
                tamanho_fonte = 12
            End If

            ' Built once per run as "End.:  " plus street, number and district joined by " - ".
            ' The city and the fixed " / SP" are added when the line is printed.
            Dim endereco As String = "End.:  " & firmaAtual.Endereco & " - " & firmaAtual.Numero & " - " & firmaAtual.Bairro
            ' Starts with " - " so that, after Trim at print time, the address line reads
            ' "...Bairro  - Cidade / SP". The two spaces come from the separator used when
            ' printing.
            Dim cidade As String = " - " & firmaAtual.Cidade
            Dim complemento As String = "Compl.:  " & firmaAtual.Complemento
            ' Splits CEP as five characters plus three: "12345678" prints as "12345-678". Mid
            ' returns whatever text is there for shorter input, so "1234" gives "1234-".
            Dim cep As String = Mid(firmaAtual.CEP, 1, 5) & "-" & Mid(firmaAtual.CEP, 6, 3)
            Dim CNPJ As String = firmaAtual.CNPJ
            ' ACap is the row at which the next calculation item prints. It is set to the first
            ' item row of each half and raised by exactly 1 for every item that is actually
            ' printed.
            Dim ACap As Decimal
            Dim Yf As Decimal
            ' codigoFormatado is the zero-padded code with its check digit, rebuilt for every slip
            ' in either half.
            Dim codigoFormatado As String
            ' valor_texto holds the text whose length positions a right-aligned total. It is also
            ' reused as the value passed to FormatDecimal in the bases row.
            Dim valor_texto As String
            ' pula_fl is the position of the comma in a value's string form, or 0 when there is
            ' none. It feeds the right-alignment of every money column, both items and totals.
            Dim pula_fl As Object
            Dim init As Object
            Dim fini As Object
            Dim secao_Desc As Object
            Dim seção As String = ""
            Dim busca_base_prev As Object
            Dim consulta_prev As Object
            ' strOrdem starts empty and is extended by the two radio groups that follow. Each
            ' piece starts with AND or ORDER BY, and the whole text goes to
            ' VerificaOrdemSelecionada together with Ano and Mes.
            Dim strOrdem As String = ""
            ' Item code compared with each printed item's Item. The value of a matching item
            ' becomes base_prolabore, the first figure of the bases row.
            Dim Codtab21 = New ReciboPagamentoBusiness().VerificaBASE(Ano, Mes)

            If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then

                init = secaoInicialTextBox.Text
                fini = secaoFinalTextBox.Text

            End If

            ' Employee-number ordering. Only the first complete range applies, checked in the
            ' order section, function, employee, and a range counts only when both its boxes have
            ' text. For example, section boxes holding 10 and 20 append " and A7.SECAO >=10 and
            ' A7.SECAO <= 20 ORDER BY A12.CHAPA ".
            If numericaOrdemRadioButton.Checked = True Then

                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then


                    ' CLng turns the box text into a whole number, so leading zeros vanish from
                    ' the SQL ("007" becomes 7). Text such as "1A" throws before any query runs,
                    ' and the Catch reports it.
                    strOrdem = strOrdem & " and A7.SECAO >=" & CLng(secaoInicialTextBox.Text) & " and A7.SECAO <= " & CLng(secaoFinalTextBox.Text) & " ORDER BY A12.CHAPA "


                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then

                    ' A function range matches a row in one of two ways: CGFUNCAO within the range
                    ' while fxsal_fc_calc is NULL or 0, or FuncaoComissao within the range while
                    ' fxsal_fc_calc is 1. This mirrors which function code the slip later prints.
                    ' No ORDER BY is appended in this branch.
                    strOrdem = strOrdem & " and ((A7.CGFUNCAO >= " & CLng(funcaoInicialTextBox.Text) & " and A7.CGFUNCAO <= " & CLng(funcaoFinalTextBox.Text) _
                                      & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0))" _
                                      & " Or (A7.FuncaoComissao >=" & CLng(funcaoInicialTextBox.Text) & " And A7.FuncaoComissao <= " & CLng(funcaoFinalTextBox.Text) & " And A7.fxsal_fc_calc = 1))"

                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then

                    ' Both bounds are inclusive, so boxes holding 100 and 250 keep the rows with
                    ' CHAPA 100 and CHAPA 250 as well as those between.
                    strOrdem = strOrdem & " and A12.CHAPA  >= " & CLng(funcionarioInicialTextBox.Text) & " and A12.CHAPA <= " & CLng(funcionarioFinalTextBox.Text) & " ORDER BY A12.CHAPA "

                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then

                    ' Reached only when no earlier range was complete and both the employee and
                    ' the section start boxes are empty. A section or employee start entered
                    ' without its end therefore leaves strOrdem with no fragment at all from this
                    ' group.
                    strOrdem = strOrdem & " ORDER BY A12.CHAPA "

                End If

            ElseIf alfabeticaOrdemRadioButton.Checked Then

                ' Name ordering follows the same precedence as the numeric branch, but sorts by
                ' A9.NOME instead of A12.CHAPA.
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then

                    init = secaoInicialTextBox.Text
                    fini = secaoFinalTextBox.Text

                    ' Same section bounds as the numeric branch, written with upper-case AND; only
                    ' the ORDER BY column differs.
                    strOrdem = strOrdem & " AND A7.SECAO >= " & CLng(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & CLng(secaoFinalTextBox.Text) & " ORDER BY A9.NOME "

                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then

                    strOrdem = strOrdem & " and ((A7.CGFUNCAO >= " & CLng(funcaoInicialTextBox.Text) & " and A7.CGFUNCAO <= " & CLng(funcaoFinalTextBox.Text) _
                                       & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0))" _
                                       & " Or (A7.FuncaoComissao >=" & CLng(funcaoInicialTextBox.Text) & " And A7.FuncaoComissao <= " & CLng(funcaoFinalTextBox.Text) & " And A7.fxsal_fc_calc = 1))"

                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then

                    ' Here the bounds are names taken from the description boxes and compared as
                    ' text. Each single quote is doubled, so a bound typed as A'B becomes 'A''B'
                    ' inside the literal.
                    strOrdem = strOrdem & " AND A9.NOME >= '" & Replace(descricaoInicialTextBox.Text, "'", "''") & "' AND A9.NOME <= '" & Replace(descricaoFinalTextBox.Text, "'", "''") & "' ORDER BY A9.NOME "

                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then

                    ' With no range at all, only the name ordering is appended.
                    strOrdem = strOrdem & " ORDER BY A9.NOME "

                End If

            End If


            ' Section grouping is a second, independent step that appends after whatever the order
            ' group added. With departamentoCheckBox unchecked, rows are sorted by A7.SECAO first.
            ' When it is checked, A7.Departamento becomes the second sort key.
            If secaoRadioButton.Checked Then

                If departamentoCheckBox.CheckState = CheckState.Unchecked Then

                    If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then

                        ' Within each section, numericaRadioButton sorts by A12.CHAPA and
                        ' alfabeticaRadioButton by A9.NOME. With neither checked, no fragment is
                        ' added for the section range.
                        If numericaRadioButton.Checked Then
                            strOrdem = strOrdem & " AND A7.SECAO >= " & CLng(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & CLng(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A12.CHAPA "


                        ElseIf alfabeticaRadioButton.Checked Then
                            strOrdem = strOrdem & " AND A7.SECAO >= " & CLng(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & CLng(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A9.NOME "

                        End If

                    End If

                    ' The employee range applies here only when the section range is not complete,
                    ' so section bounds take precedence when both are filled. The rows are then
                    ' sorted by section alone.
                    If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" And Not (secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "") Then
                        strOrdem = strOrdem & " AND A12.CHAPA >= " & CLng(funcionarioInicialTextBox.Text) & " AND A12.CHAPA <= " & CLng(funcionarioFinalTextBox.Text) & " ORDER BY A7.SECAO "

                    End If

                    ' With neither a section nor an employee start, only the ordering is added and
                    ' no range limits the rows.
                    If secaoInicialTextBox.Text = "" And funcionarioInicialTextBox.Text = "" Then

                        If numericaRadioButton.Checked Then
                            strOrdem = strOrdem & " ORDER BY A7.SECAO "

                        ElseIf alfabeticaRadioButton.Checked Then
                            strOrdem = strOrdem & " ORDER BY A7.SECAO, A9.NOME "

                        End If

                    End If

                Else

                    ' Same section bounds as the unchecked case, with A7.Departamento inserted
                    ' between the section and the employee key in the ORDER BY.
                    If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                        If numericaRadioButton.Checked = True Then

                            strOrdem = strOrdem & " AND A7.SECAO >= " & CLng(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & CLng(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A7.Departamento, A12.CHAPA "

                        ElseIf alfabeticaRadioButton.Checked Then

                            strOrdem = strOrdem & " AND A7.SECAO >= " & CLng(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & CLng(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A7.Departamento, A9.NOME "

                        End If

                    End If

                    If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" And Not (secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "") Then
                        ' Employee range under department grouping: sorted by section, then
                        ' department, with no employee key after them.
                        strOrdem = strOrdem & " AND A12.CHAPA >= " & CLng(funcionarioInicialTextBox.Text) & " AND A12.CHAPA <= " & CLng(funcionarioFinalTextBox.Text) & " ORDER BY A7.SECAO, A7.Departamento "
                    End If
                    'FIM

                    If secaoInicialTextBox.Text = "" And funcionarioInicialTextBox.Text = "" Then
                        ' No range given: section then department, followed by the name when
                        ' alfabeticaRadioButton is checked.
                        If numericaRadioButton.Checked = True Then

                            strOrdem = strOrdem & " ORDER BY A7.SECAO, A7.Departamento"

                        ElseIf alfabeticaRadioButton.Checked Then

                            strOrdem = strOrdem & " ORDER BY A7.SECAO, A7.Departamento, A9.NOME"


                        End If
                    End If
                    'FIM

                End If
            End If

            ' Runs the query for Ano and Mes with the fragment. Each returned row is one slip and
            ' supplies Codigo, DIGITO, NOME, SECAO, Departamento, the function fields,
            ' PensaoJudicial and NROCONTA for the printing below.
            reciboList = New ReciboPagamentoBusiness().VerificaOrdemSelecionada(strOrdem, Ano, Mes)

            'Seleciona um ou o conjunto de funcionários
            SelecaoFuncionariosMatricial()

            If funcionariosSelecionados IsNot Nothing Then
                ' Keeps only the rows whose Codigo is in the selection. Where keeps sequence, so
                ' the query's ordering survives the filter.
                reciboList = reciboList.
            Where(Function(recibo) funcionariosSelecionados.Contains(recibo.Codigo)).ToList()
            End If

            ' Walks the installed printers and acts on each one whose DeviceName equals the combo
            ' text.
            For Each Printer In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers

                If Printer.DeviceName = impressoraComboBox.Text Then

                    Dim impressora As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer = Printer
                    ' Remembered for the Catch, which ends this printer's open sheet if an error
                    ' occurs.
                    impressoraAtual = impressora

                    ' With no rows, the printer is never configured and no EndDoc is called.
                    If reciboList.Count > 0 Then
                        ' ScaleMode 4 fixes the unit used by CurrentX, CurrentY and ScaleWidth in
                        ' every position below. ScaleMode and the font are set again at the start
                        ' of each half.
                        impressora.ScaleMode = 4
                        impressora.Font = New Font("Draft 10cpi", tamanho_fonte, FontStyle.Bold)
                        impressora.PaperSize = 1
                        Dim tipo_prev As String = firmaAtual.TIPO_PREV
                        ' ultimoCodigo and codigoTopo drive the alternation between top and bottom
                        ' halves. Both are String, so each Codigo is compared as text.
                        Dim ultimoCodigo As String = ""
                        Dim codigoTopo As String = ""

                        ' Each row is either skipped, printed in the top half of a new sheet, or
                        ' printed in the bottom half of the current one.
                        For Each holerite In reciboList

                            ' Rows flagged "S" are skipped unless pensaoCheckBox is checked. A
                            ' skipped row leaves ultimoCodigo and codigoTopo untouched, so the
                            ' next printed row takes the half this one would have taken.
                            If holerite.PensaoJudicial = "S" And pensaoCheckBox.CheckState = CheckState.Unchecked Then
                                Continue For
                            End If

                            ' These are declared with initializers inside the loop body, so every
                            ' row starts with all totals and bases at zero, whichever half it
                            ' prints in.
                            Dim total_proventos As Decimal = 0
                            Dim total_descontos As Decimal = 0
                            Dim total_liquido As Decimal = 0
                            Dim base_inss As Decimal = 0
                            Dim base_inss_prolabore As Decimal = 0
                            Dim base_irrf As Decimal = 0
                            Dim base_FXInss As Decimal = 0
                            Dim base_fgts_prolabore As Decimal = 0
                            Dim valor_fgts As Decimal = 0
                            Dim base_prolabore As Decimal = 0
                            ' Holds the department text. It is built whenever the row has a
                            ' Departamento, but printed only when departamentoCheckBox is checked.
                            Dim depart As String
                            depart = ""
                            ' Only the first row meets an empty ultimoCodigo. Setting it here
                            ' makes it differ from the empty codigoTopo, so that row prints at the
                            ' top; without this step the first row would fall to the bottom half
                            ' of a sheet with nothing above it.
                            If ultimoCodigo = "" Then
                                ultimoCodigo = holerite.Codigo
                            End If

                            ' Slips alternate between the top and bottom half of one sheet. The
                            ' first, third and fifth employees find ultimoCodigo different from codigoTopo, print
                            ' at the top and set both to their code. The next employee then finds
                            ' them equal and prints at the bottom. After that, ultimoCodigo takes that
                            ' employee's code and EndDoc ends the sheet, so each sheet carries two
                            ' employees.
                            If ultimoCodigo <> codigoTopo Then
                                codigoTopo = holerite.Codigo
                                ultimoCodigo = holerite.Codigo
                                ' A row for which VerificaHolerithWeb returns Nothing is not
                                ' printed. codigoTopo is cleared while ultimoCodigo keeps this
                                ' code, so the two differ and the next row again starts at the top
                                ' of the same sheet.
                                Dim consultahollerith = New ReciboPagamentoBusiness().VerificaHolerithWeb(holerite.Codigo)
                                If consultahollerith Is Nothing Then
                                    codigoTopo = ""
                                    GoTo Continua_Matricial
                                End If
                                ' Codes are left-padded with zeros to five characters and the
                                ' check digit is appended: Codigo 42 with DIGITO 7 gives "00042 -
                                ' 7". Codes of five or more characters are used unchanged.
                                codigoFormatado = CStr(holerite.Codigo)
                                Do While Len(codigoFormatado) < 5
                                    codigoFormatado = "0" & codigoFormatado
                                Loop
                                codigoFormatado = codigoFormatado & " - " & holerite.DIGITO
                                impressora.ScaleMode = 4
                                impressora.PaperSize = 1
                                impressora.FontBold = True
                                impressora.Font = New Font("Draft 10cpi", tamanho_fonte, FontStyle.Bold)
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 0.5
                                impressora.Print(firma)
                                impressora.FontBold = False
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 1.5
                                impressora.Print(endereco & "  " & Trim(cidade) & " / SP")
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 2.5
                                ' Only when Business.Shared.Empresa is 39 or 15 does the
                                ' complement line also carry the CNPJ. Any other value prints the
                                ' complement and CEP alone.
                                If Business.Shared.Empresa = 39 Or Business.Shared.Empresa = 15 Then
                                    impressora.Print(complemento & "  CEP:  " & cep & "  CNPJ:  " & CNPJ)
                                Else

                                    impressora.Print(complemento & "  CEP:  " & cep)

                                End If
                                ' Month and year share the complement row, printed from column 60
                                ' on the same CurrentY.
                                impressora.CurrentX = 60
                                impressora.CurrentY = 2.5
                                ' MonthName gives the full month name for Mes in the current
                                ' culture, and the first letter is then upper-cased, so "março"
                                ' becomes "Março". A Mes outside 1 to 12 makes MonthName throw,
                                ' which the Catch reports. The result is stored in the form field
                                ' MesAtual.
                                MesAtual = MonthName(Mes, False)
                                MesAtual = MesAtual(0).ToString().ToUpper() & MesAtual.Substring(1, MesAtual.Length - 1)
                                impressora.Print(MesAtual & " / " & Ano)
                                impressora.FontBold = True
                                impressora.CurrentX = 0.2
                                impressora.CurrentY = 4.2
                                ' Padded code and name print in bold, and the following lines
                                ' revert to the plain 10cpi face.
                                impressora.Print(codigoFormatado & "  " & holerite.NOME)
                                impressora.FontBold = False
                                impressora.Font = New Font("Draft 10cpi", tamanho_fonte)
                                Dim funcao_codigo = ""
                                Dim funcao_descricao = ""
                                Dim funcao_faixa = ""
                                Dim funcao_salario = ""
                                ' The function printed starts as CGFUNCAO with FUNCDESCR, or with
                                ' DescricaoFComissao when MostrarSegunda is set and true. The next
                                ' block replaces code, description and FAIXA when FxSal_fc_Calc is
                                ' true.
                                funcao_codigo = holerite.CGFUNCAO
                                If holerite.MostrarSegunda IsNot Nothing Then
                                    If CBool(holerite.MostrarSegunda) Then
                                        funcao_descricao = holerite.DescricaoFComissao
                                    Else
                                        funcao_descricao = holerite.FUNCDESCR
                                    End If
                                Else
                                    funcao_descricao = holerite.FUNCDESCR
                                End If

                                funcao_faixa = holerite.FaixaSalarial
                                funcao_salario = holerite.SalarioFComissao
                                'Verifica se o funcionário está com a configuração de função de comissão
                                If Not IsNothing(holerite.FxSal_fc_Calc) Then
                                    ' When this override applies, the printed code becomes
                                    ' FuncaoComissao. That is also the code converted with CLng
                                    ' for the monthly hours lookup.
                                    If CBool(holerite.FxSal_fc_Calc) Then
                                        funcao_codigo = holerite.FuncaoComissao
                                        funcao_descricao = holerite.DescricaoFComissao
                                        funcao_faixa = holerite.FxSalFuncaoComissao
                                        funcao_salario = holerite.SalarioFComissao
                                    End If
                                End If

                                ' The section description is cut to 30 characters with Mid. A
                                ' missing description prints the placeholder "Seção não
                                ' encontrada" and does not stop the run.
                                secao_Desc = New SecaoBusiness().GetSecaoDescricao(holerite.SECAO, Ano, Mes)
                                If secao_Desc IsNot Nothing Then
                                    seção = Mid(secao_Desc, 1, 30)
                                Else
                                    seção = "Seção não encontrada"
                                End If

                                Dim total_aux As Object
                                ' Unlike a missing section, a department with no description stops
                                ' the run. A message names the code, the open sheet is ended and
                                ' Exit Function leaves, so later rows are not printed. With four
                                ' rows and the third failing, the first sheet holds rows one and
                                ' two, and a second sheet ends with only the third row's header
                                ' lines.
                                If Not IsNothing(holerite.Departamento) Then
                                    Dim depart_Desc = New DepartamentoBusiness().GetDescricao(holerite.SECAO, holerite.Departamento, Ano, Mes)
                                    If depart_Desc IsNot Nothing Then
                                        ' Printed as "Dep." plus the code, a dash and up to 20
                                        ' characters of the description, such as "Dep.3-VENDAS".
                                        depart = "Dep." & holerite.Departamento & "-" & Mid(depart_Desc, 1, 20)
                                    Else
                                        MsgBox("Verifique o departamento cadastrado para o funcionário " & holerite.Codigo & "")
                                        impressora.EndDoc()
                                        Exit Function
                                    End If
                                End If

                                Dim nasc_carga_horaria_func = ""
                                ' With dt_nasc_carga_horaria_mensal on, the birth date and the
                                ' monthly hours from busca_horas_mensais are added to the section
                                ' line. funcao_codigo must convert with CLng here; text that
                                ' cannot convert throws into the Catch.
                                If dt_nasc_carga_horaria_mensal = True Then
                                    nasc_carga_horaria_func = "DT. NASC.: " & holerite.DataNascimento
                                    nasc_carga_horaria_func = nasc_carga_horaria_func & "  HORAS MENSAIS: " & New ReciboPagamentoBusiness().busca_horas_mensais(holerite.Codigo, CLng(funcao_codigo), Ano, Mes)
                                End If
                                impressora.CurrentX = 0.2
                                impressora.CurrentY = 5.2
                                ' One line carries the section, the function, FAIXA only when
                                ' fxsal is true, and the department only when the check box is
                                ' checked. IIf evaluates both of its branches, which has no effect
                                ' here because each branch is plain text.
                                impressora.Print("SEÇÃO: " & holerite.SECAO & "-" & seção & "    FUNÇÃO: " & funcao_codigo & " - " & funcao_descricao & "  " & IIf(fxsal = True, "   FAIXA:  " & funcao_faixa & "", "") & " " & IIf(departamentoCheckBox.CheckState = CheckState.Checked, depart, "") & "  " & nasc_carga_horaria_func & "")
                                ' Items start at row 8.3 and move down one row each. The totals
                                ' row sits at 25.3, so the 17th visible item of a top slip prints
                                ' at 24.3.
                                ACap = 8.3
                                ' Items print in the 12cpi face; the totals later switch back to
                                ' the bold 10cpi face.
                                impressora.Font = New Font("draft 12cpi", tamanho_fonte)


                                base_inss_prolabore = 0
                                base_fgts_prolabore = 0
                                base_irrf = 0


                                ' Items of this employee for Ano and Mes are stored in the form
                                ' field consultaCalculoList. The order they come back in is the
                                ' order they print.
                                consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculoMatricial_Verde(holerite.Codigo, Ano, Mes)

                                For Each item In consultaCalculoList
                                    Dim item_codtab As String = item.CODTAB
                                    Dim item_Ocultohollerith As String = item.Ocultohollerith

                                    ' Hidden items are skipped before anything is printed and
                                    ' before ACap moves, so they leave no blank row and add to no
                                    ' total or base.
                                    If CBool(item_Ocultohollerith) = True Then
                                        Continue For

                                    End If

                                    ' Each item gets three text columns: code at 0.2, description
                                    ' at 5, and the reference or hours at 43.8. The value follows
                                    ' in a right-aligned column chosen by item number.
                                    impressora.FontBold = True
                                    impressora.CurrentX = 0.2
                                    impressora.CurrentY = CSng(ACap)
                                    impressora.Print(item.Item)
                                    impressora.CurrentX = 5
                                    impressora.CurrentY = CSng(ACap)
                                    impressora.Print(item.Descricao)
                                    impressora.CurrentX = 43.8
                                    impressora.CurrentY = CSng(ACap)
                                    ' referencia is declared without an initializer inside the
                                    ' loop. Visual Basic keeps such a local's value from one
                                    ' iteration to the next, which is why it is cleared right
                                    ' after printing.
                                    Dim referencia As Object
                                    ' The reference comes from the first of three sources that has
                                    ' a value: an installment record, printed as count/total such
                                    ' as "3/10"; a non-empty ReferenciaItem; otherwise the item's
                                    ' hours.
                                    Dim qt_parcel = New FuncionarioBusiness().VerificaParcelas(holerite.Codigo, item.Item, holerite.Ano, holerite.Mes)
                                    Dim referencia_item = New FuncionarioBusiness().VerificaReferenciaItem(holerite.Codigo, item.Item, holerite.Ano, holerite.Mes, item.CODTAB)
                                    'Verifica primeiro se foi cadastrada alguma parcela para o empregado,
                                    'se houver e for maior que zero, imprimir a razão da parcela. 
                                    If qt_parcel IsNot Nothing Then 'é diferente de nulo?
                                        referencia = CStr(CInt(qt_parcel.QUANTIDADE)) & "/" & CStr(CInt(qt_parcel.PARCELAS))
                                    ElseIf referencia_item IsNot Nothing Then
                                        'A referência poderá ser digitada na lançamento de calculo, não se fará necessário o cadastro  
                                        If referencia_item.ReferenciaItem <> "" Then referencia = referencia_item.ReferenciaItem
                                    End If

                                    ' An unset referencia is Nothing, which compares equal to the
                                    ' empty string here, so the item falls through to the hours
                                    ' branch.
                                    If referencia <> "" Then 'Se a referência NÃO estiver vazia imprimirá a referência
                                        impressora.Print(referencia)
                                        referencia = "" 'Importante, evitará informações repetidas quando a referência estiver vazia
                                    Else
                                        ' A zero-hour item prints "0"; any other hours text is
                                        ' shortened before printing.
                                        If item.Horas = 0 Then
                                            impressora.Print("0")
                                        Else
                                            If item.Horas = "0,0000" Or item.Horas = "0" Then 'Se a hora estiver zerada
                                                item.Horas = Nothing
                                            Else 'Ajuste da visualização da hora mensal
                                                ' Hours are cut to one decimal: "220,5000" becomes
                                                ' "220,5" and "7,3333" becomes "7,3". A zero
                                                ' fraction such as "220,0000" prints as "220", and
                                                ' so does "220".
                                                Dim aux As String() = Split(item.Horas, ",")
                                                ' aux1 is the fraction read as a whole number:
                                                ' "7,05" gives 5 and "220,0000" gives 0. A zero
                                                ' fraction drops the comma. Any other fraction keeps
                                                ' the comma plus one digit: InStr finds the comma at
                                                ' 4 in "220,5000", pos becomes 5, and Mid keeps
                                                ' "220,5". So "7,05" prints as "7,0".
                                                Dim aux1 As String = If(aux.Length > 1, CInt(aux(1)), 0)
                                                If aux1 <> "0" Then
                                                    Dim pos As Integer = InStr(item.Horas, ",")
                                                    pos = pos + 1
                                                    item.Horas = Mid(item.Horas, 1, pos)
                                                    item.Horas = item.Horas
                                                Else
                                                    item.Horas = aux(0)
                                                End If
                                            End If
                                            ' The shortened text is written back into item.Horas,
                                            ' so the list entry keeps the shortened value after
                                            ' this loop.
                                            impressora.Print(item.Horas) 'Exibi a hora mensal do empregado
                                        End If
                                    End If
7:

                                    ' A hidden item never reaches this test, so it cannot set
                                    ' base_prolabore. When no printed item matches, base_prolabore
                                    ' stays 0 and later takes total_proventos.
                                    If item.Item = Codtab21 Then

                                        base_prolabore = item.Valor

                                    End If


                                    ' Items numbered below 500 count toward total_proventos and
                                    ' print in the left value column. Items from 500 up count
                                    ' toward total_descontos and print further right. CurrentX is
                                    ' ScaleWidth minus an offset that grows with the value's text
                                    ' length, so longer numbers start further left.
                                    If item.Item < 500 Then
                                        impressora.CurrentY = CSng(ACap)
                                        ' With a comma as the decimal separator, 1500 gives an
                                        ' offset of 30+4+3=37. For "1500,55" the comma is at 5 and
                                        ' 7-5=2 is not 1, so the extra is 0 and the offset is
                                        ' 30+0+7=37. For "1500,5" the extra is 1, giving
                                        ' 30+1+6=37. All three forms start at the same X.
                                        pula_fl = InStr(item.Valor, ",")
                                        If pula_fl = 0 Then
                                            impressora.CurrentX = impressora.ScaleWidth - (30 + Len(item.Valor) + 3)
                                        Else
                                            Dim CorrPosi1 As Integer = Len(item.Valor)
                                            Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                            If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                            impressora.CurrentX = impressora.ScaleWidth - (30 + CorrPosi2 + Len(item.Valor)) 'Alterada a coluna do valor de proventos 30/11/16
                                        End If
                                        ' The text printed is formatted to two decimals by
                                        ' Utils.FormatDecimal, while the alignment measured the
                                        ' unformatted text of the value.
                                        impressora.Print(Utils.FormatDecimal(item.Valor, 2))
                                        ' Only printed items reach these totals, so hidden items
                                        ' never change net pay.
                                        total_proventos = total_proventos + item.Valor

                                    Else
                                        impressora.CurrentY = CSng(ACap)
                                        ' Same alignment with 15 in place of 30, so the column
                                        ' sits 15 units further right. For 330 the offset is
                                        ' 15+3+3=21.
                                        pula_fl = InStr(item.Valor, ",")
                                        If pula_fl = 0 Then
                                            impressora.CurrentX = impressora.ScaleWidth - (15 + Len(item.Valor) + 3)
                                        Else
                                            Dim CorrPosi1 As Integer = Len(item.Valor)
                                            Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                            If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                            impressora.CurrentX = impressora.ScaleWidth - (15 + CorrPosi2 + Len(item.Valor))
                                        End If
                                        impressora.Print(Utils.FormatDecimal(item.Valor, 2))
                                        total_descontos = total_descontos + item.Valor
                                    End If
                                    ' Advanced only after an item is printed, keeping the visible
                                    ' items on consecutive rows.
                                    ACap = ACap + 1
1:
                                Next

                                ' Net pay is proventos minus descontos, each used only when
                                ' positive: 3000 and 450 give 2550. No proventos with 100 of
                                ' descontos gives -100.
                                If total_proventos > 0 Then
                                    total_liquido = total_proventos
                                End If
                                If total_descontos > 0 Then
                                    total_liquido = total_liquido - total_descontos
                                End If


                                busca_base_prev = New ReciboPagamentoBusiness().BUSCA_PREV(holerite.Codigo, Ano, Mes)

                                If busca_base_prev IsNot Nothing Then
                                    ' Or evaluates both sides. A DTFGTS that fails IsDate, such as
                                    ' Nothing, or a BASEFGTS that fails IsNumeric zeroes both fund
                                    ' figures.
                                    If Not IsDate(busca_base_prev.DTFGTS) Or Not IsNumeric(busca_base_prev.BASEFGTS) Then
                                        base_fgts_prolabore = 0
                                        valor_fgts = 0
                                    Else
                                        ' The fund value is 8% of the fund base, so 2500,00 gives
                                        ' 200,00. It is only computed when the date passes IsDate
                                        ' and the base is numeric; otherwise both print 0,00. The social-security
                                        ' base comes from the same row either way. When no row is
                                        ' found, all three stay 0.
                                        valor_fgts = (busca_base_prev.BASEFGTS * 8) / 100
                                        base_fgts_prolabore = busca_base_prev.BASEFGTS
                                    End If
                                    base_inss_prolabore = busca_base_prev.BASEPREV
                                End If

                                ' A second list fetched by VerificaItem feeds only base_irrf; it
                                ' does not change what was printed or the totals.
                                itemList = New ReciboPagamentoBusiness().VerificaItem(holerite.Codigo, Ano, Mes)


                                If itemList IsNot Nothing Then

                                    ' codtabela chooses between two rules. With 0, every item
                                    ' flagged INCIRRF "S" counts; with any other value, items
                                    ' whose CODTAB is "04" are left out. In both cases CODTAB "11"
                                    ' or "14" items are stored in total_aux and never reach
                                    ' base_irrf.
                                    Dim codtabela As Integer = New ReciboPagamentoBusiness().VerificaCodTabela21(Ano, Mes)

                                    For Each itm In itemList
                                        ' One lookup per item returns its CODTAB and INCIRRF flag
                                        ' for Ano and Mes.
                                        Dim consultacodtab = New ReciboPagamentoBusiness().VerificaCODTAB(itm.Item, Ano, Mes)

                                        Select Case codtabela


                                            Case 0


                                                If consultacodtab.CODTAB = "11" Or consultacodtab.CODTAB = "14" Then

                                                    total_aux = itm.Valor

                                                ElseIf consultacodtab.INCIRRF = "S" Then
                                                    ' Flagged items below 500 add to base_irrf and the
                                                    ' rest subtract: a flagged 3000 and a flagged 330
                                                    ' give 2670.
                                                    If itm.Item < 500 Then

                                                        base_irrf = base_irrf + itm.Valor

                                                    Else

                                                        base_irrf = base_irrf - itm.Valor

                                                    End If

                                                End If


                                            Case Else

                                                If consultacodtab.CODTAB = "11" Or consultacodtab.CODTAB = "14" Then

                                                    total_aux = itm.Valor

                                                ElseIf consultacodtab.INCIRRF = "S" And consultacodtab.CODTAB <> "04" Then

                                                    If itm.Item < 500 Then

                                                        base_irrf = base_irrf + itm.Valor

                                                    Else

                                                        base_irrf = base_irrf - itm.Valor

                                                    End If

                                                End If

                                        End Select


                                    Next
                                End If


                                ' Each code returned by VerificaCodTabela13 is looked up for this
                                ' employee. base_FXInss ends as the Horas of the last code that
                                ' has a row, and a row without Horas sets it back to 0. Codes with
                                ' no row leave the previous value in place.
                                Dim ItemCalculo_codtab13 As List(Of String) = New ReciboPagamentoBusiness().VerificaCodTabela13(Ano, Mes)

                                For Each item In ItemCalculo_codtab13
                                    Dim consulta_FxIrrf = New ReciboPagamentoBusiness().VerificaFXIRRF(holerite.Codigo, item, Ano, Mes)

                                    If consulta_FxIrrf IsNot Nothing Then
                                        If Not IsNothing(consulta_FxIrrf.Horas) Then
                                            base_FXInss = consulta_FxIrrf.Horas

                                        Else
                                            base_FXInss = 0

                                        End If

                                    End If

                                Next

                                ' The totals row at 25.3 puts proventos at column 54 and descontos
                                ' at 72. When a total is non-zero, CurrentX is replaced by the
                                ' right-alignment offset, so those fixed columns only matter for
                                ' the zero case.
                                impressora.Font = New Font("Draft 10cpi", tamanho_fonte, FontStyle.Bold)
                                impressora.CurrentX = 54
                                impressora.CurrentY = 25.3

                                If total_proventos = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    ' Same alignment rule as the items below 500 (base 30), so the
                                    ' total lines up under the item values above it.
                                    pula_fl = InStr(CStr(total_proventos), ",")
                                    If pula_fl = 0 Then
                                        impressora.CurrentX = impressora.ScaleWidth - (30 + Len(CStr(total_proventos)) + 3)
                                    Else
                                        Dim CorrPosi1 As Integer = Len(CStr(total_proventos))
                                        Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                        If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                        impressora.CurrentX = impressora.ScaleWidth - (30 + CorrPosi2 + Len(CStr(total_proventos)))
                                    End If
                                    impressora.Print(Utils.FormatDecimal(CStr(total_proventos), 2))
                                End If

                                impressora.CurrentX = 72
                                impressora.CurrentY = 25.3
                                ' valor_texto supplies the length for the descontos alignment.
                                ' Base 18 starts the total 3 units further left than a descontos
                                ' item with text of the same length.
                                valor_texto = total_descontos
                                pula_fl = InStr(CStr(total_descontos), ",")
                                If total_descontos = 0 Then
                                Else
                                    If pula_fl = 0 Then
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + Len(valor_texto) + 3)
                                    Else
                                        Dim CorrPosi1 As Integer = Len(valor_texto)
                                        Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                        If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + CorrPosi2 + Len(valor_texto))
                                    End If

                                    impressora.Print(Utils.FormatDecimal(CStr(total_descontos), 2))
                                End If
                                'Linha informativa de pagamento Fixo do holerites
                                impressora.Font = New Font("DRAFT 12CPI", tamanho_fonte, FontStyle.Bold)
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 25.0 'Linha da Informativa - Bonificação
                                ' BuscaMensagem supplies a per-employee message, printed between
                                ' asterisks at row 25.0 in the bold 12cpi face.
                                Dim fixoho = BuscaMensagem(holerite.Codigo)
                                impressora.Print("*  " & fixoho & "  *")
                                impressora.Font = New Font("DRAFT 10CPI", tamanho_fonte)
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 26.7 'Linha conta bancaria
                                ' Account number line, followed by net pay in bold at 26.9 using
                                ' the same base-18 alignment as the descontos total.
                                impressora.Print("CONTA BANCÁRIA:  " & holerite.NROCONTA)
                                impressora.FontBold = True
                                impressora.CurrentY = 26.9

                                ' valor_texto takes net pay only when it is non-zero. A zero net
                                ' prints "0,00" without using valor_texto.
                                If total_liquido <> 0 Then
                                    valor_texto = total_liquido
                                End If

                                pula_fl = InStr(CStr(total_liquido), ",")
                                If total_liquido = 0 Then
                                    impressora.Print("0,00")
                                    impressora.CurrentX = impressora.ScaleWidth - 22
                                Else
                                    If pula_fl = 0 Then
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + Len(valor_texto) + 3)
                                    Else
                                        Dim CorrPosi1 As Integer = Len(valor_texto)
                                        Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                        If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + CorrPosi2 + Len(valor_texto))
                                    End If

                                    impressora.Print(Utils.FormatDecimal(CStr(total_liquido), 2))
                                End If
                                impressora.FontBold = False

                                ' When no printed item matched Codtab21, or the matched value was
                                ' 0, base_prolabore falls back to the proventos total.
                                If base_prolabore = 0 Then
                                    base_prolabore = total_proventos

                                End If
                                ' The bases row at 29 prints base_prolabore, base_inss_prolabore,
                                ' base_fgts_prolabore, valor_fgts, base_irrf and base_FXInss at
                                ' columns 8, 19, 36, 50, 66 and 77. Each shows "0,00" when zero
                                ' and otherwise two decimals; none of them is right-aligned.
                                impressora.CurrentX = 8
                                impressora.CurrentY = 29
                                If base_prolabore = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(CStr(base_prolabore), 2))
                                End If
                                impressora.CurrentX = 19
                                impressora.CurrentY = 29
                                If base_inss_prolabore = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(CStr(base_inss_prolabore), 2))
                                End If
                                valor_texto = base_fgts_prolabore
                                impressora.CurrentX = 36
                                impressora.CurrentY = 29
                                If base_fgts_prolabore = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                valor_texto = valor_fgts
                                impressora.CurrentX = 50
                                impressora.CurrentY = 29
                                If valor_fgts = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                valor_texto = base_irrf
                                impressora.CurrentX = 66
                                impressora.CurrentY = 29
                                If base_irrf = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                valor_texto = base_FXInss
                                impressora.CurrentX = 77
                                impressora.CurrentY = 29
                                If base_FXInss = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If

                            Else
85:
6:
                                ' Bottom half of the sheet: the same header, item, totals and
                                ' bases blocks as the top, with header and item rows 33 units
                                ' lower, ending with EndDoc. This path makes no
                                ' VerificaHolerithWeb check.
                                total_proventos = 0
                                total_liquido = 0
                                total_descontos = 0
                                base_inss_prolabore = 0

                                base_prolabore = 0
                                base_irrf = 0
                                base_fgts_prolabore = 0
                                base_inss = 0
                                depart = ""
                                ' Codigo is converted to text here and then padded exactly as in
                                ' the top half, so 42 again becomes "00042 - 7".
                                codigoFormatado = holerite.Codigo
                                Do While Len(codigoFormatado) < 5
                                    codigoFormatado = "0" & codigoFormatado
                                Loop

                                codigoFormatado = codigoFormatado & " - " & holerite.DIGITO
                                impressora.ScaleMode = 4
                                impressora.FontBold = True
                                impressora.Font = New Font("Draft 10cpi", tamanho_fonte, FontStyle.Bold)
                                impressora.CurrentX = 0.7
                                ' Header rows 33.5 to 38.2 mirror the top half's 0.5 to 5.2.
                                impressora.CurrentY = 33.5
                                impressora.Print(firma)
                                impressora.FontBold = False
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 34.5
                                impressora.Print(endereco & "  " & Trim(cidade) & " / SP")
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 35.5
                                ' Same Empresa test as the top half; here the CNPJ label has
                                ' single spaces around it.
                                If Business.Shared.Empresa = 39 Or Business.Shared.Empresa = 15 Then
                                    impressora.Print(complemento & "  CEP:  " & cep & " CNPJ: " & CNPJ)
                                Else
                                    impressora.Print(complemento & "  CEP:  " & cep)
                                End If

                                impressora.CurrentX = 60
                                impressora.CurrentY = 35.5
                                MesAtual = MonthName(Mes, False)
                                MesAtual = MesAtual(0).ToString().ToUpper() & MesAtual.Substring(1, MesAtual.Length - 1)
                                impressora.Print(MesAtual & " / " & Ano)
                                impressora.FontBold = True
                                impressora.CurrentX = 0.2
                                impressora.CurrentY = 37.2
                                impressora.Print(codigoFormatado & "  " & holerite.NOME)
                                impressora.FontBold = False
                                impressora.Font = New Font("Draft 10cpi", tamanho_fonte)
                                Dim funcao_codigo = ""
                                Dim funcao_descricao = ""
                                Dim funcao_faixa = ""
                                Dim funcao_salario = ""
                                ' Function code and description follow the same MostrarSegunda and
                                ' FxSal_fc_Calc rules as the top half.
                                funcao_codigo = holerite.CGFUNCAO
                                If holerite.MostrarSegunda IsNot Nothing Then
                                    If CBool(holerite.MostrarSegunda) Then
                                        funcao_descricao = holerite.DescricaoFComissao
                                    Else
                                        funcao_descricao = holerite.FUNCDESCR
                                    End If
                                Else
                                    funcao_descricao = holerite.FUNCDESCR
                                End If

                                funcao_faixa = holerite.FaixaSalarial
                                funcao_salario = holerite.SalarioFComissao
                                'Verifica se o funcionário está com a configuração de função de comissão
                                If Not IsNothing(holerite.FxSal_fc_Calc) Then
                                    If CBool(holerite.FxSal_fc_Calc) Then
                                        funcao_codigo = holerite.FuncaoComissao
                                        funcao_descricao = holerite.DescricaoFComissao
                                        funcao_faixa = holerite.FxSalFuncaoComissao
                                        funcao_salario = holerite.SalarioFComissao
                                    End If
                                End If

                                secao_Desc = New SecaoBusiness().GetSecaoDescricao(holerite.SECAO, Ano, Mes)
                                If secao_Desc IsNot Nothing Then
                                    seção = Mid(secao_Desc, 1, 30)
                                Else
                                    seção = "Seção não encontrada"
                                End If

                                Dim total_aux As Object
                                ' A missing department here also ends the run, and the sheet ended
                                ' holds the finished top slip plus this slip's header lines.
                                If Not IsNothing(holerite.Departamento) Then
                                    Dim depart_Desc = New DepartamentoBusiness().GetDescricao(holerite.SECAO, holerite.Departamento, Ano, Mes)
                                    If depart_Desc IsNot Nothing Then
                                        depart = "Dep." & holerite.Departamento & "-" & Mid(depart_Desc, 1, 20)
                                    Else
                                        MsgBox("Verifique o departamento cadastrado para o funcionário " & holerite.Codigo & "")
                                        impressora.EndDoc()
                                        Exit Function
                                    End If
                                End If
                                Dim nasc_carga_horaria_func = ""
                                ' When on, the monthly hours lookup again needs a function code
                                ' that CLng can convert.
                                If dt_nasc_carga_horaria_mensal = True Then
                                    nasc_carga_horaria_func = "DT. NASC.: " & holerite.DataNascimento
                                    nasc_carga_horaria_func = nasc_carga_horaria_func & "  HORAS MENSAIS: " & New ReciboPagamentoBusiness().busca_horas_mensais(holerite.Codigo, CLng(funcao_codigo), Ano, Mes)
                                End If
                                impressora.CurrentX = 0.2
                                impressora.CurrentY = 38.2
                                impressora.Print("SEÇÃO: " & holerite.SECAO & "-" & seção & "  FUNÇÃO: " & funcao_codigo & " - " & funcao_descricao & "  " & IIf(fxsal = True, "FAIXA: " & funcao_faixa & "", "") & " " & IIf(departamentoCheckBox.CheckState = CheckState.Checked, depart, "") & "  " & nasc_carga_horaria_func & "")
                                ' Items start at 41.3 and the bottom totals sit at 58, so the 17th
                                ' visible item prints at 57.3.
                                ACap = 41.3
                                impressora.Font = New Font("draft 12cpi", tamanho_fonte)


                                base_inss_prolabore = 0
                                base_fgts_prolabore = 0
                                base_irrf = 0


                                ' The items are fetched again for this row's own Codigo, replacing
                                ' the top slip's list in consultaCalculoList.
                                consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculoMatricial_Verde(holerite.Codigo, Ano, Mes)

                                For Each item In consultaCalculoList
                                    Dim item_codtab As String = item.CODTAB
                                    Dim item_Ocultohollerith As String = item.Ocultohollerith

                                    If CBool(item_Ocultohollerith) = True Then
                                        Continue For

                                    End If

                                    impressora.FontBold = True
                                    impressora.CurrentX = 0.2
                                    impressora.CurrentY = CSng(ACap)
                                    impressora.Print(item.Item)
                                    impressora.CurrentX = 5
                                    impressora.CurrentY = CSng(ACap)
                                    impressora.Print(item.Descricao)
                                    impressora.CurrentX = 43.8
                                    impressora.CurrentY = CSng(ACap)
                                    ' This is a fresh local in this branch's loop, and it carries
                                    ' over between iterations in the same way, so it is cleared
                                    ' after each printed reference too.
                                    Dim referencia As Object
                                    Dim qt_parcel = New FuncionarioBusiness().VerificaParcelas(holerite.Codigo, item.Item, holerite.Ano, holerite.Mes)
                                    Dim referencia_item = New FuncionarioBusiness().VerificaReferenciaItem(holerite.Codigo, item.Item, holerite.Ano, holerite.Mes, item.CODTAB)
                                    'Verifica primeiro se foi cadastrada alguma parcela para o empregado,
                                    'se houver e for maior que zero, imprimir a razão da parcela. 
                                    If qt_parcel IsNot Nothing Then 'é diferente de nulo?
                                        referencia = CStr(CInt(qt_parcel.QUANTIDADE)) & "/" & CStr(CInt(qt_parcel.PARCELAS))
                                    ElseIf referencia_item IsNot Nothing Then
                                        'A referência poderá ser digitada na lançamento de calculo, não se fará necessário o cadastro  
                                        If referencia_item.ReferenciaItem <> "" Then referencia = referencia_item.ReferenciaItem
                                    End If

                                    If referencia <> "" Then 'Se a referência NÃO estiver vazia imprimirá a referência
                                        impressora.Print(referencia)
                                        referencia = "" 'Importante, evitará informações repetidas quando a referência estiver vazia
                                    Else
                                        If item.Horas = 0 Then
                                            impressora.Print("0")
                                        Else
                                            If item.Horas = "0,0000" Or item.Horas = "0" Then 'Se a hora estiver zerada
                                                item.Horas = Nothing
                                            Else 'Ajuste da visualização da hora mensal
                                                Dim aux As String() = Split(item.Horas, ",")
                                                Dim aux1 As String = If(aux.Length > 1, CInt(aux(1)), 0)
                                                If aux1 <> "0" Then
                                                    Dim pos As Integer = InStr(item.Horas, ",")
                                                    pos = pos + 1
                                                    item.Horas = Mid(item.Horas, 1, pos)
                                                    item.Horas = item.Horas
                                                Else
                                                    item.Horas = aux(0)
                                                End If
                                            End If
                                            impressora.Print(item.Horas) 'Exibi a hora mensal do empregado
                                        End If
                                    End If
17:

                                    ' Same Codtab21 match as the top half; the total proventos
                                    ' fallback applies again if nothing matches.
                                    If item.Item = Codtab21 Then

                                        base_prolabore = item.Valor

                                    End If


                                    ' Same split at item 500 and the same alignment bases, 30 and
                                    ' 15, as the top half.
                                    If item.Item < 500 Then
                                        impressora.CurrentY = CSng(ACap)
                                        pula_fl = InStr(item.Valor, ",")
                                        If pula_fl = 0 Then
                                            impressora.CurrentX = impressora.ScaleWidth - (30 + Len(item.Valor) + 3)
                                        Else
                                            Dim CorrPosi1 As Integer = Len(item.Valor)
                                            Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                            If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                            impressora.CurrentX = impressora.ScaleWidth - (30 + CorrPosi2 + Len(item.Valor)) 'Alterada a coluna do valor de proventos 30/11/16
                                        End If
                                        impressora.Print(Utils.FormatDecimal(item.Valor, 2))
                                        total_proventos = total_proventos + item.Valor
                                    Else
                                        impressora.CurrentY = CSng(ACap)

                                        pula_fl = InStr(item.Valor, ",")
                                        If pula_fl = 0 Then
                                            impressora.CurrentX = impressora.ScaleWidth - (15 + Len(item.Valor) + 3)
                                        Else
                                            Dim CorrPosi1 As Integer = Len(item.Valor)
                                            Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                            If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                            impressora.CurrentX = impressora.ScaleWidth - (15 + CorrPosi2 + Len(item.Valor))
                                        End If
                                        impressora.Print(Utils.FormatDecimal(item.Valor, 2))
                                        total_descontos = total_descontos + item.Valor
                                    End If
                                    ACap = ACap + 1
2:
                                Next

                                ' Net pay follows the same rule: positive proventos minus positive
                                ' descontos.
                                If total_proventos > 0 Then
                                    total_liquido = total_proventos
                                End If
                                If total_descontos > 0 Then
                                    total_liquido = total_liquido - total_descontos
                                End If

                                busca_base_prev = New ReciboPagamentoBusiness().BUSCA_PREV(holerite.Codigo, Ano, Mes)

                                ' Fund figures follow the same IsDate and IsNumeric test, with the
                                ' value at 8% of BASEFGTS.
                                If busca_base_prev IsNot Nothing Then
                                    If Not IsDate(busca_base_prev.DTFGTS) Or Not IsNumeric(busca_base_prev.BASEFGTS) Then
                                        base_fgts_prolabore = 0
                                        valor_fgts = 0
                                    Else
                                        valor_fgts = (busca_base_prev.BASEFGTS * 8) / 100
                                        base_fgts_prolabore = busca_base_prev.BASEFGTS
                                    End If
                                    base_inss_prolabore = busca_base_prev.BASEPREV
                                End If

                                itemList = New ReciboPagamentoBusiness().VerificaItem(holerite.Codigo, Ano, Mes)


                                If itemList IsNot Nothing Then

                                    ' Same codtabela rule as the top half; only CODTAB "04"
                                    ' handling differs between its two cases.
                                    Dim codtabela As Integer = New ReciboPagamentoBusiness().VerificaCodTabela21(Ano, Mes)

                                    For Each itm In itemList
                                        Dim consultacodtab = New ReciboPagamentoBusiness().VerificaCODTAB(itm.Item, Ano, Mes)

                                        Select Case codtabela


                                            Case 0


                                                If consultacodtab.CODTAB = "11" Or consultacodtab.CODTAB = "14" Then

                                                    total_aux = itm.Valor

                                                ElseIf consultacodtab.INCIRRF = "S" Then
                                                    If itm.Item < 500 Then

                                                        base_irrf = base_irrf + itm.Valor

                                                    Else

                                                        base_irrf = base_irrf - itm.Valor

                                                    End If

                                                End If


                                            Case Else

                                                If consultacodtab.CODTAB = "11" Or consultacodtab.CODTAB = "14" Then

                                                    total_aux = itm.Valor

                                                ElseIf consultacodtab.INCIRRF = "S" And consultacodtab.CODTAB <> "04" Then

                                                    If itm.Item < 500 Then

                                                        base_irrf = base_irrf + itm.Valor

                                                    Else

                                                        base_irrf = base_irrf - itm.Valor

                                                    End If

                                                End If

                                        End Select


                                    Next
                                End If


                                Dim ItemCalculo_codtab13 As List(Of String) = New ReciboPagamentoBusiness().VerificaCodTabela13(Ano, Mes)

                                ' Same last-row-wins rule for base_FXInss as the top half.
                                For Each item In ItemCalculo_codtab13
                                    Dim consulta_FxIrrf = New ReciboPagamentoBusiness().VerificaFXIRRF(holerite.Codigo, item, Ano, Mes)

                                    If consulta_FxIrrf IsNot Nothing Then
                                        If Not IsNothing(consulta_FxIrrf.Horas) Then
                                            base_FXInss = consulta_FxIrrf.Horas

                                        Else
                                            base_FXInss = 0

                                        End If

                                    End If

                                Next
                                ' Bottom totals sit at row 58 with the same columns, 54 and 72, as
                                ' the top half.
                                impressora.Font = New Font("Draft 10cpi", tamanho_fonte, FontStyle.Bold)
                                impressora.CurrentX = 54
                                impressora.CurrentY = 58
                                If total_proventos = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    pula_fl = InStr(CStr(total_proventos), ",")
                                    If pula_fl = 0 Then
                                        impressora.CurrentX = impressora.ScaleWidth - (30 + Len(CStr(total_proventos)) + 3)
                                    Else
                                        Dim CorrPosi1 As Integer = Len(CStr(total_proventos))
                                        Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                        If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                        impressora.CurrentX = impressora.ScaleWidth - (30 + CorrPosi2 + Len(CStr(total_proventos)))
                                    End If
                                    impressora.Print(Utils.FormatDecimal(CStr(total_proventos), 2))
                                End If
                                impressora.CurrentX = 72
                                impressora.CurrentY = 58
                                ' Here a zero descontos total prints "0,00" at column 72, while a
                                ' non-zero total sets valor_texto for the alignment.
                                If total_descontos > 0 Then
                                    valor_texto = total_descontos
                                End If

                                pula_fl = InStr(CStr(total_descontos), ",")
                                If total_descontos = 0 Then
                                    impressora.Print("0,00")
                                    impressora.CurrentX = impressora.ScaleWidth - 22
                                Else
                                    If pula_fl = 0 Then
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + Len(valor_texto) + 3)
                                    Else
                                        Dim CorrPosi1 As Integer = Len(valor_texto)
                                        Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                        If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + CorrPosi2 + Len(valor_texto))
                                    End If

                                    impressora.Print(Utils.FormatDecimal(CStr(total_descontos), 2))
                                End If

                                impressora.Font = New Font("DRAFT 12CPI", tamanho_fonte, FontStyle.Bold)
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 57.5
                                'Linha informativa de pagamento Fixo do holerites
                                Dim fixoho = BuscaMensagem(holerite.Codigo)
                                impressora.Print("*  " & fixoho & "  *")
                                impressora.Font = New Font("DRAFT 10CPI", tamanho_fonte, FontStyle.Bold)
                                impressora.CurrentX = 0.7
                                impressora.CurrentY = 59.7
                                impressora.Print("CONTA BANCÁRIA: " & holerite.NROCONTA)
                                impressora.FontBold = True
                                impressora.CurrentY = 59.9

                                If total_liquido <> 0 Then
                                    valor_texto = total_liquido
                                End If

                                pula_fl = InStr(CStr(total_liquido), ",")
                                If total_liquido = 0 Then
                                    impressora.Print("0,00")
                                    impressora.CurrentX = impressora.ScaleWidth - 22
                                Else
                                    If pula_fl = 0 Then
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + Len(valor_texto) + 3)
                                    Else
                                        Dim CorrPosi1 As Integer = Len(valor_texto)
                                        Dim CorrPosi2 As Object = CorrPosi1 - pula_fl
                                        If CorrPosi2 <> 1 Then CorrPosi2 = 0
                                        impressora.CurrentX = impressora.ScaleWidth - (18 + CorrPosi2 + Len(valor_texto))
                                    End If

                                    impressora.Print(Utils.FormatDecimal(CStr(total_liquido), 2))
                                End If
                                impressora.FontBold = False

                                ' Same fallback as the top: with no Codtab21 match, base_prolabore
                                ' takes total_proventos.
                                If base_prolabore = 0 Then
                                    base_prolabore = total_proventos

                                End If
                                impressora.CurrentX = 8
                                ' Bases row at 61.9, using the same six columns as the top half's
                                ' row at 29.
                                impressora.CurrentY = 61.9
                                If base_prolabore = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(CStr(base_prolabore), 2))
                                End If
                                valor_texto = base_inss_prolabore
                                impressora.CurrentX = 19
                                impressora.CurrentY = 61.9
                                If base_inss_prolabore = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                valor_texto = base_fgts_prolabore
                                impressora.CurrentX = 36
                                impressora.CurrentY = 61.9
                                If base_fgts_prolabore = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                valor_texto = valor_fgts
                                impressora.CurrentX = 50
                                impressora.CurrentY = 61.9
                                If valor_fgts = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                valor_texto = base_irrf
                                impressora.CurrentX = 66
                                impressora.CurrentY = 61.9
                                If base_irrf = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                valor_texto = base_FXInss
                                impressora.CurrentX = 77
                                impressora.CurrentY = 61.9
                                If base_FXInss = 0 Then
                                    impressora.Print("0,00")
                                Else
                                    impressora.Print(Utils.FormatDecimal(valor_texto, 2))
                                End If
                                ' This makes ultimoCodigo differ from codigoTopo, so the next employee starts the
                                ' top half of a new sheet. That only holds if this code differs
                                ' from the previous one. If the same code comes twice in a row,
                                ' the next employee also goes to the lower half.
                                ultimoCodigo = holerite.Codigo
                                ' Each sheet is its own print job, and EndDoc ends the one holding
                                ' this pair of slips.
                                impressora.EndDoc()
60:
                            End If

15:
' Target of the jump taken when VerificaHolerithWeb returns Nothing. It sits just before Next, so
' nothing else runs for that row.
Continua_Matricial:
55:
86:
                        Next
                        ' Ends the last sheet when the run finishes on a top slip, as with an odd
                        ' count. Three printed rows give one sheet with rows one and two and a
                        ' second sheet with row three.
                        impressora.EndDoc()
                    End If
                End If
            Next
        Catch ex As Exception
            ' Ends the open sheet of the last matched printer, so output drawn before the error is
            ' sent as well. The message then shows the exception text.
            If impressoraAtual IsNot Nothing Then impressoraAtual.EndDoc()
            MsgBox("Erro ao imprimir os recibos: " & ex.Message)
        End Try
    End Function

End Class

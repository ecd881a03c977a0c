Imports Business
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a range box into a number for the SQL text. " 0042 " becomes "42". Anything that does
    ''' not parse as a Long, including an empty box, letters or a value beyond the Long range,
    ''' becomes "0". Only digits and an optional minus sign reach the query.
    ''' </summary>
    Private Shared Function NumeroSql(ByVal texto As String) As String
        ' NumeroSql is called once per range bound while the filter text is built, so each bound
        ' is parsed separately. A range of " 7" to "x" becomes 7 to 0.
        Dim numero As Long
        ' Long.TryParse uses the Integer number style and the current culture. Surrounding spaces
        ' and a leading sign are accepted, but group or decimal separators are not, so "1.000" or
        ' "12,5" both fall through to "0".
        If Long.TryParse(Trim(texto), numero) Then
            ' The parsed Long is returned in place of the typed text, so leading zeros and any
            ' spacing are dropped and the SQL always receives a plain integer literal.
            Return numero.ToString()
        End If
        ' The "0" fallback keeps every generated comparison syntactically complete, even when a
        ' box holds text that is not a number.
        Return "0"
    End Function

    ''' <summary>
    ''' Builds a filter and sort fragment from the form's range boxes and radio buttons, loads the
    ''' termination receipts for Ano and Mes, narrows them to the employees chosen on the selection
    ''' screen, then prints them on the chosen printer. Receipts go two to a Letter sheet. Each half
    ''' fetches its own item list, social security bases, income tax base and hour figures, then
    ''' prints a header, the items, the totals and a row of bases. The function has no Return, so
    ''' callers get Nothing back.
    ''' </summary>
    Public Function Matricial_Verde_REC()
        Try

            ' X is scratch text reused for the totals. Assigning a Decimal to it converts with the
            ' current culture, so Len(X) measures the same text that the comma search sees.
            Dim X As String
            ' W_Chapa holds the zero-padded employee number plus its check digit, rebuilt for each
            ' half.
            Dim W_Chapa As String
            ' Y is the current item line in character rows. It starts at 8.3 on the top half and
            ' 41.3 on the bottom half, and grows by 1 for each visible item.
            Dim Y As Decimal
            ' Every Font created below takes this point size, so a change here affects every line
            ' on both halves.
            Dim TAMANHO_FONTE As Integer
            ' MesAtual holds the capitalised month name, which only the bottom receipt prints.
            Dim MesAtual As String

            ' Cleared before the selection screen runs. If it is still Nothing afterwards, the
            ' whole list from the query is printed.
            funcionariosSelecionados = Nothing

            ' The list is cleared first, so if the query below throws, the Catch leaves the form
            ' with an empty list rather than with the previous run's receipts.
            Me.reciboList.Clear()

            ' The company record is read once and then reused for the header of every receipt on
            ' every sheet.
            Dim Firma As Firma = (New FirmaBusiness).GetFirmaSemBrazao()

            ' The company name is printed in bold as the first header row of both halves.
            Dim x_Nome As String = Firma.Nome
            Dim y_endereco As String
            Dim Y_cidade As String
            Dim Y_complemento As String
            Dim Y_CEP As String
            Dim Y_CNPJ As String

            ' The size is fixed at 7 here, and this one value is passed to every Font constructed
            ' in the method.
            TAMANHO_FONTE = 7

            If TAMANHO_FONTE = 0 Then
                TAMANHO_FONTE = 12
            End If

            ' Trace for the address: Endereco "Rua A", Numero "10" and Bairro "Centro" give "End.:
            ' Rua A - 10 - Centro".
            y_endereco = "End.:  " & Firma.Endereco & " - " & Firma.Numero & " - " & Firma.Bairro
            ' At print time, Trim$ strips only the outer spaces of " - Cidade", so the printed
            ' line ends "... - Centro - Cidade / SP".
            Y_cidade = " - " & Firma.Cidade
            ' The complement label is printed on the third header row together with the formatted
            ' CEP.
            Y_complemento = "Compl.:  " & Firma.Complemento
            ' The CEP is split after its fifth character: "01234567" prints as "01234-567".
            Y_CEP = Mid$(Firma.CEP, 1, 5) & "-" & Mid$(Firma.CEP, 6, 3)
            Y_CNPJ = Firma.CNPJ

            Dim descricaoSecao As Object
            Dim basesPrevidencia As Object
            ' W_Descr is shared by every receipt, but it is reassigned from the section lookup
            ' before each header prints, so no earlier description reaches a later receipt.
            Dim W_Descr As String = ""


            ' The code comes from VerificaBASE for the current Ano and Mes and is fetched once
            ' before any receipt. Every item of every receipt is compared against this same value.
            Dim inss As Object = (New ReciboPagamentoBusiness).VerificaBASE(Ano, Mes)

            Dim Secao_inicial As Object
            Dim Secao_Final As Object

            If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                Secao_inicial = secaoInicialTextBox.Text
                Secao_Final = secaoFinalTextBox.Text
            End If

            ' This is the filter and sort fragment passed to VerificaOrdemSelecionada_REC. Each
            ' filter opens with AND, so it extends a condition the query already has, and ORDER BY
            ' comes last when present. A range is used only when both of its boxes are filled. The
            ' section range takes precedence over the function range, which takes precedence over
            ' the employee range.
            Dim Order As String = ""

            ' In numeric order, only one of the four branches can add text. If a range has only
            ' one of its two boxes filled, and no other range is complete, no branch matches and
            ' Order stays empty.
            If numericaOrdemRadioButton.Checked Then
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    ' Trace: section boxes "3" and "8" give " and A7.SECAO >=3 and A7.SECAO <= 8
                    ' ORDER BY A20.CHAPA ".
                    Order = Order & " and A7.SECAO >=" & NumeroSql(secaoInicialTextBox.Text) & " and A7.SECAO <= " & NumeroSql(secaoFinalTextBox.Text) & _
                    " ORDER BY A20.CHAPA "
                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                    ' Employees whose band follows the commission function (fxsal_fc_calc = 1) are
                    ' matched on FuncaoComissao; the rest (NULL or 0) are matched on CGFUNCAO. The
                    ' receipt chooses the displayed function by the same flag (FxSal_fc_Calc
                    ' below), so the two rules must change together.
                    Order = Order & " and ((A7.CGFUNCAO >= " & NumeroSql(funcaoInicialTextBox.Text) & " and A7.CGFUNCAO <= " & NumeroSql(funcaoFinalTextBox.Text) & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) " & _
                                    "Or (A7.FuncaoComissao >=" & NumeroSql(funcaoInicialTextBox.Text) & " And A7.FuncaoComissao <= " & NumeroSql(funcaoFinalTextBox.Text) & " And A7.fxsal_fc_calc = 1))"

                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                    ' Employee numbers are compared as integers here, so "0042" to "100" covers
                    ' CHAPA 42 to 100.
                    Order = Order & " and A20.CHAPA  >= " & NumeroSql(funcionarioInicialTextBox.Text) & " and A20.CHAPA <= " & NumeroSql(funcionarioFinalTextBox.Text) & _
                     " ORDER BY A20.CHAPA "
                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then
                    ' This sort-only branch runs only when both the employee and section start
                    ' boxes are empty. A start box filled without its end box adds nothing.
                    Order = Order & " ORDER BY A20.CHAPA "
                End If

            ElseIf alfabeticaOrdemRadioButton.Checked Then
                ' Alphabetical order uses the same precedence as the numeric block, and only the
                ' sort column changes.
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    Secao_inicial = secaoInicialTextBox.Text
                    Secao_Final = secaoFinalTextBox.Text
                    ' Section bounds go through NumeroSql as in the numeric block, and the rows
                    ' come back sorted by name within the range.
                    Order = Order & " AND A7.SECAO >= " & NumeroSql(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & NumeroSql(secaoFinalTextBox.Text) & _
                   " ORDER BY A9.NOME "
                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                    ' The function filter is the same two-way test on fxsal_fc_calc as in the
                    ' numeric block. Like that branch, it adds no ORDER BY.
                    Order = Order & " and ((A7.CGFUNCAO >= " & NumeroSql(funcaoInicialTextBox.Text) & " and A7.CGFUNCAO <= " & NumeroSql(funcaoFinalTextBox.Text) & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) " & _
                 "Or (A7.FuncaoComissao >=" & NumeroSql(funcaoInicialTextBox.Text) & " And A7.FuncaoComissao <= " & NumeroSql(funcaoFinalTextBox.Text) & " And A7.fxsal_fc_calc = 1))"
                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                    ' Names are compared as SQL string literals with every single quote doubled,
                    ' so a name containing ' stays inside its quotes.
                    Order = Order & " AND A9.NOME >= '" & Replace(descricaoInicialTextBox.Text, "'", "''") & _
                   "' AND A9.NOME <= '" & Replace(descricaoFinalTextBox.Text, "'", "''") & "' ORDER BY A9.NOME "

                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then

                    ' With no ranges filled, the whole list is sorted by employee name.
                    Order = Order & " ORDER BY A9.NOME "
                End If
            End If

            ' Sorting by section: numeric order sorts by section and then employee number,
            ' alphabetical order by section and then name. This fragment is appended to whatever
            ' the block above built.
            If (secaoRadioButton.Checked = True) Then
                ' The section range here reads the same two boxes as above and applies the same
                ' rule that both must be filled.
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then

                    If numericaRadioButton.Checked = True Then
                        ' Within the section range, numeric sorting orders by section and then by
                        ' employee number.
                        Order = Order & " AND A7.SECAO >= " & NumeroSql(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & NumeroSql(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A20.CHAPA "
                    ElseIf alfabeticaRadioButton.Checked = True Then
                        ' Within the section range, alphabetical sorting orders by section and
                        ' then by name.
                        Order = Order & " AND A7.SECAO >= " & NumeroSql(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & NumeroSql(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A9.NOME "
                    End If
                End If

                ' The employee range is used only when the section range is incomplete, and it
                ' sorts by section alone, whichever sort button is checked.
                If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" And Not (secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "") Then
                    Order = Order & " AND A20.CHAPA >= " & NumeroSql(funcionarioInicialTextBox.Text) & " AND A20.CHAPA <= " & NumeroSql(funcionarioFinalTextBox.Text) & " ORDER BY A7.SECAO "
                End If

                ' This sort-only case needs both start boxes empty. Here the numeric sort orders
                ' by section alone, without CHAPA.
                If secaoInicialTextBox.Text = "" And funcionarioInicialTextBox.Text = "" Then
                    If numericaRadioButton.Checked = True Then
                        Order = Order & " ORDER BY A7.SECAO "
                    ElseIf alfabeticaRadioButton.Checked = True Then
                        Order = Order & " ORDER BY A7.SECAO, A9.NOME "
                    End If

                End If


            End If

            ' The query result replaces reciboList, and the Order fragment is handed on as built,
            ' including an empty one.
            reciboList = (New ReciboPagamentoBusiness).VerificaOrdemSelecionada_REC(Order, Ano, Mes)

            'Chama tela de selecao de funcionario
            SelecaoFuncionariosMatricial()

            ''Filtra Grid Fuuncionarios Selecionados

            If Not funcionariosSelecionados Is Nothing Then
                ' Keeps only the receipts whose Codigo was chosen on the selection screen, in the
                ' order the query returned them.
                reciboList = reciboList.Where(Function(a) funcionariosSelecionados.Contains(a.Codigo)).ToList
            End If

            ' Only the printer whose DeviceName equals the combo text is used. With no match, or
            ' an empty list, nothing is printed.
            For Each imp As Object In Printers
                ' imp is declared as Object, so DeviceName is resolved at run time, and the match
                ' requires the combo text to equal the device name exactly.
                If imp.DeviceName = impressoraComboBox.Text Then

                    ' The matching entry is used through the VB6 compatibility Printer type for
                    ' the ScaleMode, CurrentX, CurrentY, Print and EndDoc calls below.
                    Dim impressoraVB6 As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer = imp
                    ' An empty list sets no scale or font and calls no EndDoc, so nothing is sent
                    ' to the printer.
                    If reciboList.Count > 0 Then
                        ' ScaleMode 4 is the VB6 character scale. One unit of CurrentX is 120
                        ' twips (1/12 inch) and one unit of CurrentY is 240 twips (1/6 inch), so
                        ' every position below is a column or a text line, whatever font is set. A
                        ' Letter sheet (PaperSize 1) is 11 inches, or 66 lines, and the bottom
                        ' receipt starts 33 lines below the top one.
                        impressoraVB6.ScaleMode = 4
                        ' This font covers the start of printing. Each top receipt sets it again
                        ' before its first line.
                        impressoraVB6.Font = New Font("Draft 10cpi", TAMANHO_FONTE, FontStyle.Bold)
                        impressoraVB6.PaperSize = 1

                        Dim Tipo_previ As String = Firma.TIPO_PREV
                        ' codi and W_Com live outside the receipt loop, so the top or bottom
                        ' choice carries from one receipt to the next. Both start empty, so the
                        ' first printed receipt always takes the top half.
                        Dim codi As String = ""
                        Dim W_Com As String = ""
                        ' Each pass prints at most one half-sheet. A skipped receipt reaches Next
                        ' through Proximo_Registro without printing anything.
                        For Each Recibo In reciboList


                            ' Receipts flagged "S" for judicial pension are left out unless the
                            ' pension box is ticked. This test comes before the half-sheet choice,
                            ' so a skipped receipt uses no half.
                            If Recibo.PensaoJudicial = "S" And pensaoCheckBox.CheckState = CheckState.Unchecked Then
                                Continue For
                            End If

                            ' These are declared inside the loop with initial values, so each
                            ' receipt starts from zero and nothing carries over from the previous
                            ' employee.
                            Dim Proventos As Decimal = 0, descontos As Decimal = 0, VLOrdenado As Decimal = 0, Salario_Familia_P_Imprimir As Decimal = 0
                            Dim INSS_P_IMPRIMIR As Decimal = 0
                            Dim IRRF_P_IMPRIMIR As Decimal = 0
                            Dim FGTS_do_Mes_P_Imprimir As Decimal = 0
                            Dim Base_FGTS_P_Imprimir As Decimal = 0
                            Dim Provento_IRRF_P_Imprimir As Decimal = 0
                            Dim INSS_EMPRESA_P_IMPRIMIR As Decimal = 0
                            Dim FAIXA_IRRF_P_Imprimir As String = ""
                            Dim VL_PREVIDENCIA_PRIVADA As Object

                            ' codi is empty only before the first receipt reaches this point.
                            ' After that it always holds the last placed code, which the
                            ' half-sheet test compares with W_Com.
                            If codi = "" Then
                                codi = Recibo.Codigo
                            End If

                            Dim Virgula As Object

                            ' Receipts alternate between the top and bottom half of a sheet. codi
                            ' holds the code of the last receipt placed and W_Com the code of the
                            ' last top-half receipt. When they differ the receipt goes on top;
                            ' when they match it goes below and the sheet is ended. For codes A,
                            ' B, C: A goes on top (W_Com = A), B finds codi = A = W_Com and goes
                            ' below, and C finds codi = B and starts a new sheet. If a bottom
                            ' receipt has the same code as the top one, the next receipt also
                            ' lands on the bottom half.
                            If codi <> W_Com Then

                                ' Both values are set before the payslip check below. An employee
                                ' skipped there frees the top half again for the next receipt.
                                W_Com = Recibo.Codigo
                                codi = Recibo.Codigo

                                ' When VerificaHolerithWeb returns Nothing, the employee is
                                ' skipped.
                                Dim Hollerith As Object = (New ReciboPagamentoBusiness).VerificaHolerithWeb(Recibo.Codigo)
                                If Hollerith Is Nothing Then
                                    ' Clearing W_Com makes the next receipt's codi, which is this
                                    ' employee's code, differ from it, so that receipt takes the
                                    ' top half this employee left empty.
                                    W_Com = ""
                                    GoTo Proximo_Registro
                                Else
                                    ' The employee number is padded as text, so Recibo.Codigo is
                                    ' taken as a string before the loop adds zeros.
                                    W_Chapa = Recibo.Codigo
                                    ' The employee number is zero-padded to five digits and
                                    ' followed by its check digit: code 42 with digit 7 prints
                                    ' "00042 - 7". Longer codes are kept whole.
                                    Do While Len(W_Chapa) < 5
                                        W_Chapa = "0" & W_Chapa
                                    Loop
                                    ' The check digit follows the padded number after " - ", so
                                    ' the field is at least 9 characters wide before the name.
                                    W_Chapa = W_Chapa & " - " & Recibo.DIGITO

                                    ' Scale, paper and font are set again for each top receipt, so
                                    ' each sheet starts from the same layout whatever the previous
                                    ' sheet left set.
                                    impressoraVB6.ScaleMode = 4
                                    impressoraVB6.PaperSize = 1  'carta
                                    impressoraVB6.FontBold = True 'Letrinha em negrito
                                    impressoraVB6.Font = New Font("Draft 10cpi", TAMANHO_FONTE, FontStyle.Bold)

                                    ' Header rows are 0.5, 1.5 and 2.5 lines down, with the text
                                    ' starting 0.7 columns from the left.
                                    impressoraVB6.CurrentX = 0.7
                                    impressoraVB6.CurrentY = 0.5
                                    impressoraVB6.Print(x_Nome)

                                    ' Only the company name is bold. The address rows that follow
                                    ' print in regular weight.
                                    impressoraVB6.FontBold = False

                                    impressoraVB6.CurrentX = 0.7
                                    impressoraVB6.CurrentY = 1.5
                                    ' The state " / SP" is fixed text added after the trimmed
                                    ' city, whatever Firma.Cidade holds.
                                    impressoraVB6.Print(y_endereco & " " & Trim$(Y_cidade) & " / SP")
                                    impressoraVB6.CurrentX = 0.7
                                    impressoraVB6.CurrentY = 2.5
                                    impressoraVB6.Print(Y_complemento & " CEP:  " & Y_CEP)
                                    ' Column 60 puts the period on the right end of the same row
                                    ' as the complement and CEP.
                                    impressoraVB6.CurrentX = 60
                                    impressoraVB6.CurrentY = 2.5
                                    ' The top receipt shows the month as a number; the bottom one
                                    ' shows its name.
                                    impressoraVB6.Print("Rescisão - " & Mes & " / " & Ano)

                                    ' The employee number and name print bold on row 4.2, a little
                                    ' more than one line below the last header row.
                                    impressoraVB6.FontBold = True
                                    impressoraVB6.CurrentX = 0.2
                                    impressoraVB6.CurrentY = 4.2
                                    impressoraVB6.Print(W_Chapa & "  " & Recibo.NOME)

                                    impressoraVB6.FontBold = False

                                    ' From here the font is regular 10cpi until the items switch
                                    ' to 12cpi.
                                    impressoraVB6.Font = New Font("Draft 10cpi", TAMANHO_FONTE)
                                    Dim W_funcao_1 As String = ""
                                    Dim W_funcdescr_1 As String = ""
                                    Dim W_faixa_1 As String = ""
                                    Dim W_salario_1 As String = ""

                                    ' The function code starts as CGFUNCAO and is replaced only in
                                    ' the FxSal_fc_Calc case below.
                                    W_funcao_1 = Recibo.CGFUNCAO

                                    ' With MostrarSegunda true, only the description switches to
                                    ' the commission function. The code and band remain those of
                                    ' CGFUNCAO unless FxSal_fc_Calc is true below.
                                    If Not Recibo.MostrarSegunda Is Nothing AndAlso CBool(Recibo.MostrarSegunda) = True Then
                                        W_funcdescr_1 = Recibo.DescricaoFComissao
                                    Else
                                        W_funcdescr_1 = Recibo.FUNCDESCR
                                    End If

                                    ' The band defaults to FaixaSalarial, matching the CGFUNCAO
                                    ' code chosen above.
                                    W_faixa_1 = Recibo.FaixaSalarial
                                    W_salario_1 = Recibo.SalarioFComissao
                                    ' FxSal_fc_Calc true replaces the code, description and band
                                    ' with those of the commission function, overriding the choice
                                    ' above.
                                    If Not IsNothing(Recibo.FxSal_fc_Calc) Then
                                        If CBool(Recibo.FxSal_fc_Calc) = True Then
                                            W_funcao_1 = Recibo.FuncaoComissao
                                            W_funcdescr_1 = Recibo.DescricaoFComissao
                                            W_faixa_1 = Recibo.FxSalFuncaoComissao
                                            W_salario_1 = Recibo.SalarioFComissao
                                        End If
                                    End If
                                    ' The description is looked up per receipt for the employee's
                                    ' section in the same Ano and Mes.
                                    descricaoSecao = (New SecaoBusiness).GetSecaoDescricao(Recibo.SECAO, Ano, Mes)
                                    If Not IsNothing(descricaoSecao) Then
                                        ' The section description is cut to 30 characters; a
                                        ' missing one prints as "Seção não encontrada".
                                        W_Descr = Mid$(descricaoSecao, 1, 30)
                                    Else
                                        W_Descr = "Seção não encontrada"
                                    End If

                                    impressoraVB6.CurrentX = 0.2
                                    impressoraVB6.CurrentY = 5.2

                                    ' Section, function and band share row 5.2. The first item row
                                    ' sits 3.1 lines lower, at 8.3.
                                    impressoraVB6.Print("SEÇÃO: " & Recibo.SECAO + "-" & W_Descr & "  " + "FUNÇÃO: " & W_funcao_1 & " - " & W_funcdescr_1 & "    FAIXA: " & W_faixa_1)
                                    ' Items run at 8.3, 9.3, 10.3 and so on. Rows 8.3 through 24.3
                                    ' give 17 item lines above the totals row at 25.3.
                                    Y = 8.3

                                    ' Items use the 12cpi font. Under the character scale, the
                                    ' column positions do not move when the font changes.
                                    impressoraVB6.Font = New Font("draft 12cpi", TAMANHO_FONTE)


                                    ' These repeat the zero the three values got at declaration,
                                    ' so the bases computed below start from zero for this
                                    ' receipt.
                                    INSS_P_IMPRIMIR = 0
                                    Base_FGTS_P_Imprimir = 0
                                    IRRF_P_IMPRIMIR = 0

                                    ''**************************************************************************************************************************************
                                    ''***************************************************2ª PARTE******************************************************************************
                                    ''************************************************ITEMS*********************************************************************************
                                    ''**************************************************************************************************************************************

                                    consultaCalculoList = (New ReciboPagamentoBusiness).VerificaItemCalculoMatricial_Verde_REC(Recibo.Codigo, Ano, Mes)

                                    ' Each visible item prints its code, description, hours and
                                    ' value on row Y, and its value adds to earnings or deductions
                                    ' by code.
                                    For Each itemCalculo As ConsultaCalculo In consultaCalculoList
                                        Dim CODTAB As String = itemCalculo.CODTAB

                                        ' Ocultohollerith is read as text and converted with
                                        ' CBool. "True", "False" or numeric text convert, while
                                        ' any other text throws and the Catch ends the whole run.
                                        Dim Ocultar_hollerith As String = itemCalculo.Ocultohollerith


                                        ' Items flagged hidden are skipped before anything is
                                        ' printed. They take no line, are never compared with
                                        ' inss, and are left out of the earnings and deduction
                                        ' totals.
                                        If CBool(Ocultar_hollerith) Then
                                            GoTo prox_item
                                        End If

                                        ' FontBold is set here and not cleared inside the loop, so
                                        ' the code, description, hours and value of each item all
                                        ' print bold.
                                        impressoraVB6.FontBold = True
                                        impressoraVB6.CurrentX = 0.2
                                        impressoraVB6.CurrentY = Convert.ToSingle(Y)
                                        impressoraVB6.Print(itemCalculo.Item)

                                        ' The description starts at column 5, leaving room for
                                        ' item codes up to about four characters.
                                        impressoraVB6.CurrentX = 5
                                        impressoraVB6.CurrentY = Convert.ToSingle(Y)
                                        impressoraVB6.Print(itemCalculo.Descricao)

                                        ' The hours value starts at column 43.8, between the
                                        ' description and the right-aligned value columns.
                                        impressoraVB6.CurrentX = 43.8
                                        impressoraVB6.CurrentY = Convert.ToSingle(Y)

                                        ' Zero hours print as a bare "0". The text cases below
                                        ' handle the other zero spellings.
                                        If itemCalculo.Horas = 0 Then
                                            impressoraVB6.Print("0")

                                        Else
                                            ' For "0,0000" or "0" the hours are set to Nothing on
                                            ' the item, and that is what is printed at the end of
                                            ' this block.
                                            If itemCalculo.Horas = "0,0000" Or itemCalculo.Horas = "0" Then
                                                itemCalculo.Horas = Nothing
                                            Else

                                                ' Nonzero hours are cut, not rounded, to one decimal
                                                ' when the fraction is nonzero, and shown without
                                                ' decimals otherwise. 8,5000 prints as 8,5, 7,2500
                                                ' as 7,2, and 220,0000 as 220. The value is changed
                                                ' on the item itself.
                                                Dim valorq As String() = Split(itemCalculo.Horas, ",")

                                                ' The fraction is read as an integer, so "5000"
                                                ' gives 5000 and "0000" gives 0. The result is kept
                                                ' as text for the comparison with "0" that follows.
                                                Dim valorq1 As String = If(valorq.Length > 1, CInt(valorq(1)), 0)

                                                If valorq1 <> "0" Then
                                                    Dim W_pos As Integer

                                                    ' InStr is 1-based. For "12,7500" the comma is at 3,
                                                    ' W_pos becomes 4, and Mid$ keeps "12,7".
                                                    W_pos = InStr(itemCalculo.Horas, ",")


                                                    ' Moves one character past the comma, so the cut
                                                    ' keeps a single decimal digit.
                                                    W_pos = W_pos + 1

                                                    itemCalculo.Horas = Mid$(itemCalculo.Horas, 1, W_pos)


                                                    itemCalculo.Horas = itemCalculo.Horas

                                                Else

                                                    ' For a zero fraction only the whole part is kept:
                                                    ' "220,0000" becomes "220".
                                                    itemCalculo.Horas = valorq(0)

                                                End If


                                            End If

                                            ' The trimmed or cleared text printed here is also
                                            ' what stays stored on the item.
                                            impressoraVB6.Print(itemCalculo.Horas)
                                        End If

7:

                                        ' inss holds the item code VerificaBASE returns for the
                                        ' month. The value of that item fills the first box of the
                                        ' bases row.
                                        If itemCalculo.Item = inss Then
                                            ' If several visible items match the code, each
                                            ' overwrites the last, so the box shows the value of
                                            ' the last match in list order.
                                            Salario_Familia_P_Imprimir = itemCalculo.Valor
                                        End If

                                        ' Item codes below 500 are earnings and 500 or above are
                                        ' deductions; the same split sets each item's sign in the
                                        ' IRRF base below. Earnings are right-aligned about 30
                                        ' columns from the right edge, deductions about 15.
                                        If itemCalculo.Item < 500 Then
                                            ' The value prints on the item's own row, and only its
                                            ' column depends on whether it is an earning or a
                                            ' deduction.
                                            impressoraVB6.CurrentY = Convert.ToSingle(Y)

                                            ' Virgula is the position of the comma in the value's
                                            ' text, or 0 when there is none. casasDecimais is 1 only when
                                            ' exactly one decimal digit follows the comma, and it
                                            ' stands in for the missing second digit. 1234,5 gives
                                            ' 30 + 1 + 6 = 37, 1234,56 gives 30 + 0 + 7 = 37, and
                                            ' 1234 gives 30 + 4 + 3 = 37, where the 3 covers
                                            ' ",00". All three start at ScaleWidth - 37. The
                                            ' offsets assume the comma is the decimal separator.
                                            Virgula = InStr(itemCalculo.Valor, ",")

                                            If Virgula = 0 Then
                                                impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (30 + Len(itemCalculo.Valor) + 3)
                                            Else
                                                Dim tamanhoValor = Len(itemCalculo.Valor)
                                                Dim casasDecimais = tamanhoValor - Virgula

                                                If casasDecimais <> 1 Then
                                                    casasDecimais = 0
                                                End If

                                                impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (30 + casasDecimais + Len(itemCalculo.Valor))
                                            End If

                                            impressoraVB6.Print(Utils.FormatDecimal(itemCalculo.Valor, 2))

                                            ' Only visible items reach this sum, so the earnings
                                            ' total printed later matches the earning lines on the
                                            ' receipt.
                                            Proventos = Proventos + itemCalculo.Valor

                                        Else
                                            ' Deductions use the same alignment rule as earnings,
                                            ' but 15 columns from the edge instead of 30, which
                                            ' puts them in a second column further right.
                                            impressoraVB6.CurrentY = Convert.ToSingle(Y)

                                            Virgula = InStr(itemCalculo.Valor, ",")

                                            If Virgula = 0 Then
                                                impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (15 + Len(itemCalculo.Valor) + 3)
                                            Else
                                                Dim tamanhoValor = Len(itemCalculo.Valor)
                                                Dim casasDecimais = tamanhoValor - Virgula
                                                If casasDecimais <> 1 Then
                                                    casasDecimais = 0
                                                End If
                                                impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (15 + casasDecimais + Len(itemCalculo.Valor))
                                            End If
                                            impressoraVB6.Print(Utils.FormatDecimal(itemCalculo.Valor, 2))
                                            ' Deductions total the visible items coded 500 or
                                            ' above, which feeds both the deduction total and the
                                            ' net pay.
                                            descontos = descontos + itemCalculo.Valor
                                        End If

                                        ' Only printed items move Y, because hidden items jump to
                                        ' prox_item past this line.
                                        Y = Y + 1

' Hidden items land here, skipping the print, the comparison with inss and the totals, and go
' straight to the next item.
prox_item:
1:

                                    Next

                                    ' Net pay is earnings minus deductions: 3.000,00 - 450,00 =
                                    ' 2.550,00. With no earnings it comes out as minus the
                                    ' deductions.
                                    If Proventos > 0 Then
                                        VLOrdenado = Proventos
                                    End If

                                    If descontos > 0 Then
                                        VLOrdenado = VLOrdenado - descontos
                                    End If

                                    ''**************************************************************************************************************************************
                                    ''***************************************************4ª PARTE PREVIDENCIA E O FGTS*********************************************************
                                    ''**************************************************************************************************************************************
                                    basesPrevidencia = (New ReciboPagamentoBusiness).BUSCA_PREV(Recibo.Codigo, Ano, Mes)

                                    ' BUSCA_PREV returns an Object whose fields are read at run
                                    ' time. DTFGTS must pass IsDate and BASEFGTS must pass
                                    ' IsNumeric before the FGTS figures are filled.
                                    If Not basesPrevidencia Is Nothing Then

                                        ' If the IsDate or IsNumeric test fails, the FGTS base and deposit
                                        ' both print as zero; the INSS base is taken either way.
                                        ' When BUSCA_PREV returns Nothing, all three stay at zero.
                                        If Not IsDate(basesPrevidencia.DTFGTS) Or Not IsNumeric(basesPrevidencia.BASEFGTS) Then
                                            Base_FGTS_P_Imprimir = 0
                                            FGTS_do_Mes_P_Imprimir = 0
                                        Else
                                            ' The month's FGTS is 8% of its base: a base of
                                            ' 2.500,00 gives 200,00.
                                            FGTS_do_Mes_P_Imprimir = (basesPrevidencia.BASEFGTS * 8) / 100
                                            Base_FGTS_P_Imprimir = basesPrevidencia.BASEFGTS
                                        End If
                                        ' The INSS base is taken as returned and prints in the
                                        ' second box of the bases row, at column 19.
                                        INSS_P_IMPRIMIR = basesPrevidencia.BASEPREV
                                    End If

                                    ''**************************************************************************************************************************************
                                    ''***************************************************5ª PARTE FAIXA IRRF PARA TOTALIZAÇÂO ****************************************
                                    ''**************************************************************************************************************************************

                                    '***********iniciando com recibo.matricula em 16/11/2006 bases de calculos**************************************
                                    itemList = (New ReciboPagamentoBusiness).VerificaItem_REC(Recibo.Codigo, Ano, Mes)

                                    ' When VerificaItem_REC returns Nothing, the IRRF base stays
                                    ' at 0.
                                    If itemList Is Nothing Then
                                        ' Skipping to final_itens leaves the IRRF base at zero,
                                        ' but the hours lookup and all printing still run for this
                                        ' receipt.
                                        GoTo final_itens
                                    End If

                                    ' The result is fetched once per receipt, and its only role is
                                    ' to pick which of the two rules in the loop below applies,
                                    ' zero or nonzero.
                                    Dim C21 As Integer = (New ReciboPagamentoBusiness).VerificaCodTabela21(Ano, Mes)

                                    ' IRRF base: each item whose table marks INCIRRF = "S" is
                                    ' added when it is an earning (below 500) and subtracted when
                                    ' it is a deduction. An earning of 3.000,00 and a deduction of
                                    ' 330,00, both marked "S", give 2.670,00. Items of table 11 or
                                    ' 14 go to VL_PREVIDENCIA_PRIVADA and never enter the base.
                                    For Each Verifica_codtab_21 As ConsultaCalculo In itemList

                                        ' One lookup runs per item, using the item code with Ano
                                        ' and Mes. CODTAB and INCIRRF on the result are compared
                                        ' as text.
                                        Dim CONSULTA_COD_TAB As Object = (New ReciboPagamentoBusiness).VerificaCODTAB(Verifica_codtab_21.Item, Ano, Mes)

                                        If C21 = 0 Then

                                            ' Tables 11 and 14 are tested before INCIRRF, so an
                                            ' item of those tables is never counted in the base,
                                            ' even when it is marked "S".
                                            If CONSULTA_COD_TAB.CODTAB = "11" Or CONSULTA_COD_TAB.CODTAB = "14" Then
                                                ' If several items fall in tables 11 or 14, each
                                                ' overwrites the last, and only the last value is
                                                ' kept.
                                                VL_PREVIDENCIA_PRIVADA = Verifica_codtab_21.Valor

                                            ElseIf CONSULTA_COD_TAB.INCIRRF = "S" Then

                                                ' The sign uses the same split as the printed
                                                ' columns: codes below 500 add and codes of 500 or
                                                ' more subtract.
                                                If Verifica_codtab_21.Item < 500 Then
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR + (Verifica_codtab_21.Valor)
                                                Else
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR - (Verifica_codtab_21.Valor)
                                                End If
                                            End If

                                        Else

                                            ' When VerificaCodTabela21 returns nonzero, table 04
                                            ' items are also kept out of the IRRF base.
                                            If CONSULTA_COD_TAB.CODTAB = "11" Or CONSULTA_COD_TAB.CODTAB = "14" Then
                                                VL_PREVIDENCIA_PRIVADA = Verifica_codtab_21.Valor
                                            ElseIf CONSULTA_COD_TAB.INCIRRF = "S" And CONSULTA_COD_TAB.CODTAB <> "04" Then
                                                If Verifica_codtab_21.Item < 500 Then
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR + Verifica_codtab_21.Valor
                                                Else
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR - Verifica_codtab_21.Valor
                                                End If
                                            End If
                                        End If

                                    Next

' Reached either after the loop or directly when VerificaItem_REC returned Nothing.
final_itens:

                                    ''**************************************************************************************************************************************
                                    ''*************************************************** Dados de Horas para Irrf**************************************************
                                    ''**************************************************************************************************************************************

                                    Dim tab13 As List(Of String) = (New ReciboPagamentoBusiness).VerificaCodTabela13(Ano, Mes)

                                    ' Every code from VerificaCodTabela13 is looked up. A later
                                    ' code with a result overwrites an earlier one, so the last
                                    ' match in list order is the one printed; a code with no
                                    ' result leaves the value unchanged.
                                    For Each result_ As String In tab13

                                        ' One lookup runs for each code from VerificaCodTabela13,
                                        ' for this employee, Ano and Mes.
                                        Dim fx As Object = (New ReciboPagamentoBusiness).VerificaFXIRRF(Recibo.Codigo, result_, Ano, Mes)

                                        If Not fx Is Nothing Then
                                            If Not IsNothing(fx.Horas) Then

                                                Provento_IRRF_P_Imprimir = fx.Horas
                                            Else
                                                ' A match whose Horas is Nothing resets the value to
                                                ' 0, even after an earlier code had supplied hours.
                                                Provento_IRRF_P_Imprimir = 0
                                            End If
                                        End If

                                    Next

                                    ' The totals row prints in bold 10cpi. Zero totals start at
                                    ' their fixed columns, 54 and 72.
                                    impressoraVB6.Font = New Font("Draft 10cpi", TAMANHO_FONTE, FontStyle.Bold)


                                    ' A zero earnings total prints as 0,00 at column 54. Any other
                                    ' total is right-aligned by the item rule, 35 columns from the
                                    ' edge.
                                    impressoraVB6.CurrentX = 54
                                    ' Row 25.3 sits one line below the last of the 17 item rows,
                                    ' at 24.3.
                                    impressoraVB6.CurrentY = 25.3
                                    If Proventos = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        ' Proventos is turned into text for InStr using the
                                        ' current culture. With a comma culture, 3000,50 gives
                                        ' Virgula 5 and two decimals, so casasDecimais is 0 and
                                        ' printing starts at ScaleWidth - 42.
                                        Virgula = InStr(Proventos, ",")
                                        If Virgula = 0 Then
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (35 + Len(Proventos) + 3)
                                        Else
                                            Dim tamanhoValor = Len(Proventos)
                                            Dim casasDecimais = tamanhoValor - Virgula
                                            If casasDecimais <> 1 Then
                                                casasDecimais = 0
                                            End If
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (35 + casasDecimais + Len(Proventos))
                                        End If
                                        impressoraVB6.Print(Utils.FormatDecimal(Proventos, 2))

                                    End If


                                    ' The deductions total starts at column 72 when zero.
                                    ' Otherwise it is right-aligned 18 columns from the edge.
                                    impressoraVB6.CurrentX = 72
                                    impressoraVB6.CurrentY = 25.3

                                    ' X keeps the deductions as text, so Len(X) below measures the
                                    ' same characters that InStr searched.
                                    X = descontos
                                    Virgula = InStr(descontos, ",")
                                    If descontos = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        If Virgula = 0 Then
                                            ' Trace: deductions of 450 with no comma give
                                            ' ScaleWidth - (18 + 3 + 3), and the extra 3 leaves
                                            ' room for ",00".
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + Len(X) + 3)
                                        Else
                                            Dim tamanhoValor = Len(X)
                                            Dim casasDecimais = tamanhoValor - Virgula
                                            If casasDecimais <> 1 Then
                                                casasDecimais = 0
                                            End If
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + casasDecimais + Len(X))
                                        End If
                                        impressoraVB6.Print(Utils.FormatDecimal(descontos, 2))
                                    End If

                                    ' The message prints in bold 12cpi on row 25, 0.3 lines above
                                    ' the totals row and starting at the left margin.
                                    impressoraVB6.Font = New Font("DRAFT 12CPI", TAMANHO_FONTE, FontStyle.Bold)
                                    impressoraVB6.CurrentX = 0.7
                                    impressoraVB6.CurrentY = 25

                                    ' The employee's message from BuscaMensagem goes between
                                    ' asterisks on the left of the totals line.
                                    Dim MsgOcorrencia_REC As String = BuscaMensagem(Recibo.Codigo)
                                    ' The message is wrapped as "*  text  *". An empty message
                                    ' still prints the two asterisks.
                                    impressoraVB6.Print("*  " & MsgOcorrencia_REC & "  *")

                                    impressoraVB6.Font = New Font("DRAFT 10CPI", TAMANHO_FONTE)
                                    impressoraVB6.CurrentX = 0.7
                                    impressoraVB6.CurrentY = 26.7
                                    ' The bank account prints on row 26.7 in regular 10cpi, under
                                    ' the message.
                                    impressoraVB6.Print("CONTA BANCÁRIA: " & Recibo.NROCONTA)

                                    impressoraVB6.FontBold = True
                                    ' Net pay prints on row 26.9, 0.2 lines below the account
                                    ' line.
                                    impressoraVB6.CurrentY = 26.9
                                    ''VL Liquido

                                    If VLOrdenado > 0 Then
                                        ' X takes the net pay text only when the net is positive.
                                        X = VLOrdenado
                                    End If

                                    ' Net pay is right-aligned 18 columns from the edge, like the
                                    ' deductions total; zero prints as 0,00.
                                    Virgula = InStr(VLOrdenado, ",")
                                    ' A zero net prints as "0,00". Nonzero values are placed with
                                    ' the same comma-position rule as the totals.
                                    If VLOrdenado = 0 Then
                                        impressoraVB6.Print("0,00")
                                        impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - 22
                                    Else
                                        If Virgula = 0 Then
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + Len(VLOrdenado) + 3)
                                        Else
                                            Dim tamanhoValor = Len(X)
                                            Dim casasDecimais = tamanhoValor - Virgula
                                            If casasDecimais <> 1 Then
                                                casasDecimais = 0
                                            End If
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + casasDecimais + Len(X))
                                        End If
                                        impressoraVB6.Print(Utils.FormatDecimal(VLOrdenado, 2))
                                    End If
                                    impressoraVB6.FontBold = False


                                    ' When no visible item matched inss, or its value was zero,
                                    ' the first box shows the earnings total instead.
                                    If Salario_Familia_P_Imprimir = 0 Then
                                        Salario_Familia_P_Imprimir = Proventos
                                    End If

                                    ' The bases row at 29 has six boxes, at columns 8, 19, 36, 50,
                                    ' 66 and 77.
                                    impressoraVB6.CurrentX = 8
                                    impressoraVB6.CurrentY = 29

                                    If Salario_Familia_P_Imprimir = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        ' This first box holds either the item matched by inss or,
                                        ' failing that, the earnings total.
                                        impressoraVB6.Print(Utils.FormatDecimal(Salario_Familia_P_Imprimir, 2))
                                    End If

                                    ' The INSS base from BUSCA_PREV goes in the second box, or
                                    ' "0,00" when it is zero or BUSCA_PREV returned Nothing.
                                    impressoraVB6.CurrentX = 19
                                    impressoraVB6.CurrentY = 29
                                    If INSS_P_IMPRIMIR = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        impressoraVB6.Print(Utils.FormatDecimal(INSS_P_IMPRIMIR, 2))
                                    End If
                                    X = Base_FGTS_P_Imprimir

                                    ' The FGTS base goes in the third box, and is zero whenever
                                    ' the date or numeric test failed.
                                    impressoraVB6.CurrentX = 36
                                    impressoraVB6.CurrentY = 29

                                    If Base_FGTS_P_Imprimir = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                    End If

                                    X = FGTS_do_Mes_P_Imprimir

                                    ' The fourth box shows 8% of the FGTS base, computed above.
                                    impressoraVB6.CurrentX = 50
                                    impressoraVB6.CurrentY = 29

                                    If FGTS_do_Mes_P_Imprimir = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                    End If


                                    ' The IRRF base can come out negative when marked deductions
                                    ' exceed marked earnings, and it prints as computed.
                                    X = IRRF_P_IMPRIMIR
                                    impressoraVB6.CurrentX = 66
                                    impressoraVB6.CurrentY = 29

                                    If IRRF_P_IMPRIMIR = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                    End If

                                    ' The last box shows the hours from the final VerificaFXIRRF
                                    ' match, or "0,00" when there was none.
                                    X = Provento_IRRF_P_Imprimir
                                    impressoraVB6.CurrentX = 77
                                    impressoraVB6.CurrentY = 29

                                    If Provento_IRRF_P_Imprimir = 0 Then
                                        impressoraVB6.Print("0,00")
                                    Else
                                        impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                    End If

                                End If

                            Else
85:
                                ' These repeat the zeros from the declarations at the top of this
                                ' pass. The bottom receipt computes every figure from scratch, as
                                ' the top one does.
                                Proventos = 0
                                descontos = 0
                                VLOrdenado = 0
                                Salario_Familia_P_Imprimir = 0
                                INSS_P_IMPRIMIR = 0
                                IRRF_P_IMPRIMIR = 0
                                Base_FGTS_P_Imprimir = 0
                                INSS_EMPRESA_P_IMPRIMIR = 0
                                FAIXA_IRRF_P_Imprimir = ""

                                ' The employee number is padded and given its check digit in the
                                ' same way as on the top half.
                                W_Chapa = Recibo.Codigo
                                Do While Len(W_Chapa) < 5
                                    W_Chapa = "0" & W_Chapa
                                Loop
                                W_Chapa = W_Chapa & " - " & Recibo.DIGITO

                                ' Scale and font are set again for the bottom half. PaperSize
                                ' keeps the value set for the sheet.
                                impressoraVB6.ScaleMode = 4
                                impressoraVB6.FontBold = True
                                impressoraVB6.Font = New Font("Draft 10cpi", TAMANHO_FONTE, FontStyle.Bold)

                                impressoraVB6.CurrentX = 0.7
                                ' The bottom receipt's header rows are the top ones moved down 33
                                ' lines (0.5 to 33.5, 4.2 to 37.2). Its footer rows move by 32.5
                                ' to 32.9 lines (25 to 57.5, 25.3 to 58, 29 to 61.9). The two
                                ' halves are separate copies of one layout, so a change to one
                                ' must be repeated in the other.
                                impressoraVB6.CurrentY = 33.5
                                impressoraVB6.Print(x_Nome)

                                impressoraVB6.FontBold = False

                                impressoraVB6.CurrentX = 0.7
                                impressoraVB6.CurrentY = 34.5
                                ' The bottom copy puts two spaces before the trimmed city where
                                ' the top copy puts one.
                                impressoraVB6.Print(y_endereco & "  " & Trim$(Y_cidade) & " / SP")
                                impressoraVB6.CurrentX = 0.7
                                impressoraVB6.CurrentY = 35.5
                                impressoraVB6.Print(Y_complemento & "  CEP:  " & Y_CEP)
                                impressoraVB6.CurrentX = 60
                                impressoraVB6.CurrentY = 35.5

                                ' MonthName follows the current culture. Only the first letter is
                                ' raised, so "março" becomes "Março".
                                MesAtual = MonthName(Mes)
                                ' MonthName throws for Mes outside 1 to 12, which sends control to
                                ' the Catch. The first character is uppercased and the rest is
                                ' kept as returned.
                                MesAtual = MesAtual(0).ToString().ToUpper() & MesAtual.Substring(1, MesAtual.Length - 1)
                                impressoraVB6.Print("Rescisão - " & MesAtual & " / " & Ano)

                                impressoraVB6.FontBold = True
                                impressoraVB6.CurrentX = 0.2
                                impressoraVB6.CurrentY = 37.2
                                impressoraVB6.Print(W_Chapa & "  " & Recibo.NOME)

                                impressoraVB6.FontBold = False

                                impressoraVB6.Font = New Font("Draft 10cpi", TAMANHO_FONTE)
                                Dim W_funcao_2 As String = ""
                                Dim W_funcdescr_2 As String = ""
                                Dim W_faixa_2 As String = ""
                                Dim W_salario_2 As String = ""

                                ' The function code, description and band are chosen by the same
                                ' flags as on the top half, into separate W_..._2 variables.
                                W_funcao_2 = Recibo.CGFUNCAO

                                If Not Recibo.MostrarSegunda Is Nothing AndAlso CBool(Recibo.MostrarSegunda) = True Then
                                    W_funcdescr_2 = Recibo.DescricaoFComissao
                                Else
                                    W_funcdescr_2 = Recibo.FUNCDESCR
                                End If

                                W_faixa_2 = Recibo.FaixaSalarial
                                W_salario_2 = Recibo.SalarioFComissao
                                If Not IsNothing(Recibo.FxSal_fc_Calc) Then
                                    If CBool(Recibo.FxSal_fc_Calc) = True Then
                                        W_funcao_2 = Recibo.FuncaoComissao
                                        W_funcdescr_2 = Recibo.DescricaoFComissao
                                        W_faixa_2 = Recibo.FxSalFuncaoComissao
                                        W_salario_2 = Recibo.SalarioFComissao
                                    End If
                                End If
                                ' The section description is looked up again for the bottom
                                ' receipt, cut to 30 characters or replaced when missing.
                                descricaoSecao = (New SecaoBusiness).GetSecaoDescricao(Recibo.SECAO, Ano, Mes)
                                If Not IsNothing(descricaoSecao) Then
                                    W_Descr = Mid$(descricaoSecao, 1, 30)
                                Else
                                    W_Descr = "Seção não encontrada"
                                End If

                                impressoraVB6.CurrentX = 0.2
                                impressoraVB6.CurrentY = 38.2

                                impressoraVB6.Print("SEÇÃO: " & Recibo.SECAO + "-" & W_Descr & "  " + "FUNÇÃO: " & W_funcao_2 & " - " & W_funcdescr_2 & "    FAIXA: " & W_faixa_2)
                                ' 41.3 is the top half's 8.3 plus 33 lines, so the bottom item
                                ' rows mirror the top ones.
                                Y = 41.3

                                impressoraVB6.Font = New Font("draft 12cpi", TAMANHO_FONTE)


                                INSS_P_IMPRIMIR = 0
                                Base_FGTS_P_Imprimir = 0
                                IRRF_P_IMPRIMIR = 0

                                ' The item list is queried again for this employee and replaces
                                ' consultaCalculoList, which the top half also used.
                                consultaCalculoList = (New ReciboPagamentoBusiness).VerificaItemCalculoMatricial_Verde_REC(Recibo.Codigo, Ano, Mes)

                                For Each itemCalculo As ConsultaCalculo In consultaCalculoList
                                    Dim CODTAB As String = itemCalculo.CODTAB

                                    Dim Ocultar_hollerith As String = itemCalculo.Ocultohollerith


                                    ' Hidden items are skipped here exactly as on the top half,
                                    ' taking no row and adding to no total.
                                    If CBool(Ocultar_hollerith) Then
                                        GoTo prox_item_2
                                    End If

                                    impressoraVB6.FontBold = True
                                    impressoraVB6.CurrentX = 0.2
                                    impressoraVB6.CurrentY = Convert.ToSingle(Y)
                                    impressoraVB6.Print(itemCalculo.Item)

                                    impressoraVB6.CurrentX = 5
                                    impressoraVB6.CurrentY = Convert.ToSingle(Y)
                                    impressoraVB6.Print(itemCalculo.Descricao)

                                    impressoraVB6.CurrentX = 43.8
                                    impressoraVB6.CurrentY = Convert.ToSingle(Y)

                                    ' The hours column uses the same zero and one-decimal rules as
                                    ' the top half, and also rewrites Horas on the item.
                                    If itemCalculo.Horas = 0 Then
                                        impressoraVB6.Print("0")

                                    Else
                                        If itemCalculo.Horas = "0,0000" Or itemCalculo.Horas = "0" Then
                                            itemCalculo.Horas = Nothing
                                        Else

                                            Dim valorq As String() = Split(itemCalculo.Horas, ",")

                                            Dim valorq1 As String = If(valorq.Length > 1, CInt(valorq(1)), 0)

                                            If valorq1 <> "0" Then
                                                Dim W_pos As Integer

                                                W_pos = InStr(itemCalculo.Horas, ",")


                                                W_pos = W_pos + 1

                                                itemCalculo.Horas = Mid$(itemCalculo.Horas, 1, W_pos)


                                                itemCalculo.Horas = itemCalculo.Horas

                                            Else

                                                itemCalculo.Horas = valorq(0)

                                            End If


                                        End If

                                        impressoraVB6.Print(itemCalculo.Horas)
                                    End If

17:

                                    If itemCalculo.Item = inss Then
                                        ' As on the top half, the last visible item matching inss
                                        ' sets the first box of the bases row.
                                        Salario_Familia_P_Imprimir = itemCalculo.Valor
                                    End If

                                    ' The same 500 split decides the column and which total the
                                    ' value joins.
                                    If itemCalculo.Item < 500 Then
                                        impressoraVB6.CurrentY = Convert.ToSingle(Y)

                                        Virgula = InStr(itemCalculo.Valor, ",")

                                        If Virgula = 0 Then
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (30 + Len(itemCalculo.Valor) + 3)
                                        Else
                                            Dim tamanhoValor = Len(itemCalculo.Valor)
                                            Dim casasDecimais = tamanhoValor - Virgula

                                            If casasDecimais <> 1 Then
                                                casasDecimais = 0
                                            End If

                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (30 + casasDecimais + Len(itemCalculo.Valor))
                                        End If

                                        impressoraVB6.Print(Utils.FormatDecimal(itemCalculo.Valor, 2))

                                        ' Visible earnings on the bottom receipt total into
                                        ' Proventos, which was reset for this receipt.
                                        Proventos = Proventos + itemCalculo.Valor

                                    Else
                                        impressoraVB6.CurrentY = Convert.ToSingle(Y)

                                        Virgula = InStr(itemCalculo.Valor, ",")

                                        If Virgula = 0 Then
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (15 + Len(itemCalculo.Valor) + 3)
                                        Else
                                            Dim tamanhoValor = Len(itemCalculo.Valor)
                                            Dim casasDecimais = tamanhoValor - Virgula
                                            If casasDecimais <> 1 Then
                                                casasDecimais = 0
                                            End If
                                            impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (15 + casasDecimais + Len(itemCalculo.Valor))
                                        End If
                                        impressoraVB6.Print(Utils.FormatDecimal(itemCalculo.Valor, 2))
                                        ' Visible deductions on the bottom receipt total into
                                        ' descontos.
                                        descontos = descontos + itemCalculo.Valor
                                    End If

                                    ' Y advances only for printed items, so hidden ones leave no
                                    ' gap on the bottom half either.
                                    Y = Y + 1

' Hidden items on the bottom half jump here and go straight on to the next item.
prox_item_2:
2:

                                Next

                                If Proventos > 0 Then
                                    VLOrdenado = Proventos
                                End If

                                If descontos > 0 Then
                                    VLOrdenado = VLOrdenado - descontos
                                End If

                                ' BUSCA_PREV is called again for the bottom receipt, with the same
                                ' date and number tests for the FGTS figures.
                                basesPrevidencia = (New ReciboPagamentoBusiness).BUSCA_PREV(Recibo.Codigo, Ano, Mes)

                                If Not basesPrevidencia Is Nothing Then

                                    If Not IsDate(basesPrevidencia.DTFGTS) Or Not IsNumeric(basesPrevidencia.BASEFGTS) Then
                                        Base_FGTS_P_Imprimir = 0
                                        FGTS_do_Mes_P_Imprimir = 0
                                    Else
                                        FGTS_do_Mes_P_Imprimir = (basesPrevidencia.BASEFGTS * 8) / 100
                                        Base_FGTS_P_Imprimir = basesPrevidencia.BASEFGTS
                                    End If
                                    INSS_P_IMPRIMIR = basesPrevidencia.BASEPREV
                                End If

                                itemList = (New ReciboPagamentoBusiness).VerificaItem_REC(Recibo.Codigo, Ano, Mes)

                                ' Here a Nothing list simply skips the loop, which leaves the IRRF
                                ' base at zero, as the GoTo does on the top half.
                                If Not itemList Is Nothing Then

                                    Dim C21 As Integer = (New ReciboPagamentoBusiness).VerificaCodTabela21(Ano, Mes)

                                    For Each Verifica_codtab_21 As ConsultaCalculo In itemList

                                        ' One VerificaCODTAB lookup runs per item, as on the top
                                        ' half.
                                        Dim CONSULTA_COD_TAB As Object = (New ReciboPagamentoBusiness).VerificaCODTAB(Verifica_codtab_21.Item, Ano, Mes)

                                        If C21 = 0 Then

                                            If CONSULTA_COD_TAB.CODTAB = "11" Or CONSULTA_COD_TAB.CODTAB = "14" Then
                                                VL_PREVIDENCIA_PRIVADA = Verifica_codtab_21.Valor

                                            ElseIf CONSULTA_COD_TAB.INCIRRF = "S" Then

                                                If Verifica_codtab_21.Item < 500 Then
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR + (Verifica_codtab_21.Valor)
                                                Else
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR - (Verifica_codtab_21.Valor)
                                                End If
                                            End If

                                        Else

                                            If CONSULTA_COD_TAB.CODTAB = "11" Or CONSULTA_COD_TAB.CODTAB = "14" Then
                                                VL_PREVIDENCIA_PRIVADA = Verifica_codtab_21.Valor
                                            ElseIf CONSULTA_COD_TAB.INCIRRF = "S" And CONSULTA_COD_TAB.CODTAB <> "04" Then
                                                If Verifica_codtab_21.Item < 500 Then
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR + Verifica_codtab_21.Valor
                                                Else
                                                    IRRF_P_IMPRIMIR = IRRF_P_IMPRIMIR - Verifica_codtab_21.Valor
                                                End If
                                            End If
                                        End If

                                    Next

                                End If

                                ' The hours lookup repeats per table-13 code, and the last match
                                ' wins as on the top half.
                                Dim tab13 As List(Of String) = (New ReciboPagamentoBusiness).VerificaCodTabela13(Ano, Mes)

                                For Each result_ As String In tab13

                                    Dim fx As Object = (New ReciboPagamentoBusiness).VerificaFXIRRF(Recibo.Codigo, result_, Ano, Mes)

                                    If Not fx Is Nothing Then
                                        If Not IsNothing(fx.Horas) Then

                                            Provento_IRRF_P_Imprimir = fx.Horas
                                        Else
                                            Provento_IRRF_P_Imprimir = 0
                                        End If
                                    End If

                                Next

                                impressoraVB6.Font = New Font("Draft 10cpi", TAMANHO_FONTE, FontStyle.Bold)


                                impressoraVB6.CurrentX = 54
                                ' Row 58 is the top half's 25.3 plus 32.7.
                                impressoraVB6.CurrentY = 58
                                If Proventos = 0 Then
                                    impressoraVB6.Print("0,00")
                                Else
                                    Virgula = InStr(Proventos, ",")
                                    If Virgula = 0 Then
                                        impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (35 + Len(Proventos) + 3)
                                    Else
                                        Dim tamanhoValor = Len(Proventos)
                                        Dim casasDecimais = tamanhoValor - Virgula
                                        If casasDecimais <> 1 Then
                                            casasDecimais = 0
                                        End If
                                        impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (35 + casasDecimais + Len(Proventos))
                                    End If
                                    impressoraVB6.Print(Utils.FormatDecimal(Proventos, 2))

                                End If


                                impressoraVB6.CurrentX = 72
                                impressoraVB6.CurrentY = 58

                                ' X takes the deductions text only when they are positive, and
                                ' that text is what Len(X) measures below.
                                If descontos > 0 Then
                                    X = descontos
                                End If

                                Virgula = InStr(descontos, ",")
                                If descontos = 0 Then
                                    impressoraVB6.Print("0,00")
                                    impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - 22
                                Else
                                    If Virgula = 0 Then
                                        impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + Len(X) + 3)
                                    Else
                                        Dim tamanhoValor = Len(X)
                                        Dim casasDecimais = tamanhoValor - Virgula
                                        If casasDecimais <> 1 Then
                                            casasDecimais = 0
                                        End If
                                        impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + casasDecimais + Len(X))
                                    End If
                                    impressoraVB6.Print(Utils.FormatDecimal(descontos, 2))
                                End If

                                impressoraVB6.Font = New Font("DRAFT 12CPI", TAMANHO_FONTE, FontStyle.Bold)
                                impressoraVB6.CurrentX = 0.7
                                ' The message prints on row 57.5, the top half's row 25 plus 32.5.
                                impressoraVB6.CurrentY = 57.5

                                Dim MsgOcorrencia_REC As String = BuscaMensagem(Recibo.Codigo)
                                impressoraVB6.Print("*  " & MsgOcorrencia_REC & "  *")

                                ' The bottom copy prints the bank account line in bold, while the
                                ' top copy prints it in regular weight.
                                impressoraVB6.Font = New Font("DRAFT 10CPI", TAMANHO_FONTE, FontStyle.Bold)
                                impressoraVB6.CurrentX = 0.7
                                impressoraVB6.CurrentY = 59.7
                                impressoraVB6.Print("CONTA BANCÁRIA: " & Recibo.NROCONTA)

                                impressoraVB6.FontBold = True
                                ' Net pay on the bottom half goes on row 59.9, 0.2 lines under the
                                ' account line.
                                impressoraVB6.CurrentY = 59.9
                                ''VL Liquido

                                If VLOrdenado > 0 Then
                                    X = VLOrdenado
                                End If

                                Virgula = InStr(VLOrdenado, ",")
                                If VLOrdenado = 0 Then
                                    impressoraVB6.Print("0,00")
                                    impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - 22
                                Else
                                    If Virgula = 0 Then
                                        impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + Len(VLOrdenado) + 3)
                                    Else
                                        Dim tamanhoValor = Len(X)
                                        Dim casasDecimais = tamanhoValor - Virgula
                                        If casasDecimais <> 1 Then
                                            casasDecimais = 0
                                        End If
                                        impressoraVB6.CurrentX = impressoraVB6.ScaleWidth - (18 + casasDecimais + Len(X))
                                    End If
                                    impressoraVB6.Print(Utils.FormatDecimal(VLOrdenado, 2))
                                End If
                                impressoraVB6.FontBold = False


                                If Salario_Familia_P_Imprimir = 0 Then
                                    Salario_Familia_P_Imprimir = Proventos
                                End If

                                impressoraVB6.CurrentX = 8
                                ' Row 61.9 is the top half's 29 plus 32.9, and holds the same six
                                ' boxes at the same columns.
                                impressoraVB6.CurrentY = 61.9

                                If Salario_Familia_P_Imprimir = 0 Then
                                    impressoraVB6.Print("0,00")
                                Else
                                    impressoraVB6.Print(Utils.FormatDecimal(Salario_Familia_P_Imprimir, 2))
                                End If

                                X = INSS_P_IMPRIMIR
                                impressoraVB6.CurrentX = 19
                                impressoraVB6.CurrentY = 61.9
                                If INSS_P_IMPRIMIR = 0 Then
                                    impressoraVB6.Print("0,00")
                                Else
                                    impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                End If

                                X = Base_FGTS_P_Imprimir
                                impressoraVB6.CurrentX = 36
                                impressoraVB6.CurrentY = 61.9

                                If Base_FGTS_P_Imprimir = 0 Then
                                    impressoraVB6.Print("0,00")
                                Else
                                    impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                End If

                                X = FGTS_do_Mes_P_Imprimir
                                impressoraVB6.CurrentX = 50
                                impressoraVB6.CurrentY = 61.9

                                If FGTS_do_Mes_P_Imprimir = 0 Then
                                    impressoraVB6.Print("0,00")
                                Else
                                    impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                End If

                                X = IRRF_P_IMPRIMIR
                                impressoraVB6.CurrentX = 66
                                impressoraVB6.CurrentY = 61.9

                                If IRRF_P_IMPRIMIR = 0 Then
                                    impressoraVB6.Print("0,00")
                                Else
                                    impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                End If

                                X = Provento_IRRF_P_Imprimir
                                impressoraVB6.CurrentX = 77
                                impressoraVB6.CurrentY = 61.9

                                If Provento_IRRF_P_Imprimir = 0 Then
                                    impressoraVB6.Print("0,00")
                                Else
                                    impressoraVB6.Print(Utils.FormatDecimal(X, 2))
                                End If

                                ' codi now holds the bottom receipt's code, so the next receipt
                                ' compares it with W_Com, the top receipt's code, and starts a new
                                ' sheet when they differ.
                                codi = Recibo.Codigo
                                ' Ends the sheet once its bottom receipt is printed.
                                impressoraVB6.EndDoc()
60:
                            End If

' Skipped employees jump here from the payslip check and reach Next without printing or ending a
' sheet.
Proximo_Registro:
55:
87:
15:
                        Next

                        ' Ends the last sheet when it holds only a top receipt.
                        impressoraVB6.EndDoc()
                    End If
                End If
            Next

        Catch ex As Exception
            ' Any exception from a query, a conversion or the printer stops the rest of the run
            ' and shows its message. Sheets already ended with EndDoc are not taken back.
            MessageBox.Show(ex.Message)
        End Try
    End Function
End Class

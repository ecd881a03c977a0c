Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Business
Imports System.Management
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the 13th-salary slips for the employees chosen on the form, for the form's Ano and
    ''' Mes, two per Letter sheet, on the printer named in impressoraComboBox.
    ''' </summary>
    Function Matricial_Verde_13()
        ' Any exception, from a query or a value conversion, lands in the Catch. Printing
        ' stops, the message is shown and the sheet being composed is ended.
        Dim impressoraAtual As Printer = Nothing
        Try
            ' reciboList is a form-level list. It is emptied here and then replaced by the query
            ' result further down, so an exception before that point leaves it empty rather than
            ' holding the previous run's slips.
            reciboList.Clear()

            Dim firmaBusiness As New Business.FirmaBusiness
            ' The company record is read once, before any printer or employee is handled. Its
            ' name, address parts, CEP, CNPJ and TIPO_PREV feed the header of every slip printed
            ' in this run.
            Dim enderecoEmpresa As Business.Firma = firmaBusiness.GetFirmaSemBrazao()
            Dim nomeEmpresa As String = enderecoEmpresa.Nome


            ' var_tamanho is the point size passed to every Draft font created below, for headers,
            ' item rows and totals alike.
            Dim var_tamanho As Integer
            var_tamanho = 7
            If var_tamanho = 0 Then
                var_tamanho = 12
            End If
            ' end1 holds street, number and neighbourhood joined by " - ". cid keeps its own
            ' leading " - ", so Trim at print time removes only the outer spaces: a city C prints
            ' as "... - Bairro - C / SP".
            Dim end1 As String = "End.:  " & enderecoEmpresa.Endereco & " - " & enderecoEmpresa.Numero & " - " & enderecoEmpresa.Bairro
            Dim cid As String = " - " & enderecoEmpresa.Cidade
            ' The complement label is printed even when the company's Complemento is empty,
            ' followed by the CEP on the same row.
            Dim complemento As String = "Compl.:  " & enderecoEmpresa.Complemento
            ' Expects the CEP as eight digits with no separator: "12345678" prints as "12345-678".
            Dim CEP As String = Mid(enderecoEmpresa.CEP, 1, 5) & "-" & Mid(enderecoEmpresa.CEP, 6, 3)
            ' CNPJ is kept as stored, with no formatting applied, and reaches the slip only for
            ' the companies checked below.
            Dim CNPJ As String = enderecoEmpresa.CNPJ

            ' descr_secao is reused for each slip. It is overwritten by the section lookup before
            ' it is printed, so no value carries over from one employee to the next.
            Dim descr_secao = ""
            Dim inicial_Secao
            Dim final_Secao

            ' Total_Itens receives the value of items whose table is 11 or 14 in the income-tax
            ' loops below. It is declared without a type, so it holds whatever that value is.
            Dim Total_Itens

            ' Item number of the social-security base for this year and month, compared with each
            ' printed item below.
            Dim pr_base = New ReciboPagamentoBusiness().VerificaBASE(Ano, Mes)
            ' These totals are shared by the top and bottom halves. Each printed record resets
            ' them at its start, and each half resets them again before adding its own items.
            Dim Total_Vencimentos As Decimal
            Dim Total_Descontos As Decimal
            Dim Resultado_Liquido As Decimal
            Dim Total_13 As Decimal
            Dim chapa As String
            ' Qtdp is an untyped holder for the installment or reference text of the current item.
            ' It is compared with "" and cleared after each print, so a value is printed at most
            ' once.
            Dim Qtdp
            ' total carries the text form of an amount whose length drives the right alignment.
            ' Assigning a Decimal to this String converts it with the current culture's decimal
            ' separator.
            Dim total As String

            ' cod_anterior and cod_atual together decide whether a record prints in the top or the
            ' bottom half of a sheet. Both start empty, so the first record always opens a sheet.
            Dim cod_anterior As String = ""
            Dim cod_atual As String
            ' The section bounds are copied only when both boxes are filled. Otherwise
            ' inicial_Secao and final_Secao stay unset for the rest of the run.
            If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                inicial_Secao = secaoInicialTextBox.Text
                final_Secao = secaoFinalTextBox.Text
            End If
            ' parte_where is appended to the query in VerificaOrdemSelecionada_13 and starts with
            ' " and", so it extends a condition already there. Within each order mode, only the
            ' first range with both bounds filled is used, checked in the order section, function,
            ' employee.
            Dim parte_where As String = ""
            ' The two order radio buttons choose the base ordering. When neither is checked, this
            ' block adds nothing and parte_where is left for the section grouping below.
            If numericaOrdemRadioButton.Checked Then
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    ' Val reads the leading number and Format "0" rounds it to an integer: "12"
                    ' gives 12, "3.6" gives 4, and text with no leading digits gives 0.
                    parte_where += " and A7.SECAO >=" & Format(Val(secaoInicialTextBox.Text), "0") & " and A7.SECAO <= " & Format(Val(secaoFinalTextBox.Text), "0") & " ORDER BY A16.CHAPA "
                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                    ' The function range matches CGFUNCAO where fxsal_fc_calc is null or 0, and
                    ' FuncaoComissao where it is 1. This is the same choice the slip makes when
                    ' picking which function to print. This filter adds no ORDER BY.
                    parte_where += " and ((A7.CGFUNCAO >= " & Format(Val(funcaoInicialTextBox.Text), "0") & " and A7.CGFUNCAO <= " & Format(Val(funcaoFinalTextBox.Text), "0") & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) Or (A7.FuncaoComissao >=" & Format(Val(funcaoInicialTextBox.Text), "0") & " And A7.FuncaoComissao <= " & Format(Val(funcaoFinalTextBox.Text), "0") & " And A7.fxsal_fc_calc = 1))"
                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                    ' The employee range compares A16.CHAPA with the rounded numbers from the
                    ' employee-code boxes, as in the section branch. Example: "10" and "25" give
                    ' A16.CHAPA >= 10 and <= 25.
                    parte_where += " and A16.CHAPA  >= " & Format(Val(funcionarioInicialTextBox.Text), "0") & " and A16.CHAPA <= " & Format(Val(funcionarioFinalTextBox.Text), "0") & " ORDER BY A16.CHAPA "
                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then
                    ' With no section or employee start value, and no complete function range
                    ' matched above, only the ordering by CHAPA is added.
                    parte_where += " ORDER BY A16.CHAPA "
                End If
            ElseIf alfabeticaOrdemRadioButton.Checked Then
                ' The alphabetical branch applies the same section range as the numeric one, but
                ' orders the result by A9.NOME instead of CHAPA.
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    inicial_Secao = secaoInicialTextBox.Text
                    final_Secao = secaoFinalTextBox.Text
                    parte_where += " AND A7.SECAO >= " & Format(Val(secaoInicialTextBox.Text), "0") & " AND A7.SECAO <= " & Format(Val(secaoFinalTextBox.Text), "0") & " ORDER BY A9.NOME "
                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                    ' The function filter here is the same text as in the numeric branch, so it
                    ' also adds no ORDER BY.
                    parte_where += " and ((A7.CGFUNCAO >= " & Format(Val(funcaoInicialTextBox.Text), "0") & " and A7.CGFUNCAO <= " & Format(Val(funcaoFinalTextBox.Text), "0") & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) Or (A7.FuncaoComissao >=" & Format(Val(funcaoInicialTextBox.Text), "0") & " And A7.FuncaoComissao <= " & Format(Val(funcaoFinalTextBox.Text), "0") & " And A7.fxsal_fc_calc = 1))"
                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                    ' The filled employee-code boxes turn this filter on, but the bounds are the
                    ' names in the description boxes, compared as text. Single quotes are doubled
                    ' so an apostrophe stays inside the SQL literal.
                    parte_where += " AND A9.NOME >= '" & Replace(descricaoInicialTextBox.Text, "'", "''") & "' AND A9.NOME <= '" & Replace(descricaoFinalTextBox.Text, "'", "''") & "' ORDER BY A9.NOME "
                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then
                    ' With no section or employee start value, only the ordering by name is added.
                    parte_where += " ORDER BY A9.NOME "
                End If
            End If
            ' This section grouping appends to whatever the order block above produced. Rows sort
            ' by section, then by code or name according to numericaRadioButton and
            ' alfabeticaRadioButton. With no range, numeric order sorts by section alone.
            If secaoRadioButton.Checked Then
                ' The section range here is added on top of any condition the order block already
                ' added, and it carries its own ORDER BY.
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    If numericaRadioButton.Checked Then
                        parte_where += " AND A7.SECAO >= " & Format(Val(secaoInicialTextBox.Text), "0") & " AND A7.SECAO <= " & Format(Val(secaoFinalTextBox.Text), "0") & " ORDER BY A7.SECAO, A16.CHAPA "
                    ElseIf alfabeticaRadioButton.Checked Then
                        parte_where += " AND A7.SECAO >= " & Format(Val(secaoInicialTextBox.Text), "0") & " AND A7.SECAO <= " & Format(Val(secaoFinalTextBox.Text), "0") & " ORDER BY A7.SECAO, A9.NOME "
                    End If
                End If
                ' The employee-code range is used for grouping only when the section range is not
                ' complete. It always sorts by section alone, whatever numericaRadioButton says.
                If funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" And Not (secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "") Then
                    parte_where += " AND A16.CHAPA >= " & Format(Val(funcionarioInicialTextBox.Text), "0") & " AND A16.CHAPA <= " & Format(Val(funcionarioFinalTextBox.Text), "0") & " ORDER BY A7.SECAO "
                End If
                ' Only the start boxes are tested here, so a filled end box with an empty start
                ' box still falls into this ordering-only case.
                If secaoInicialTextBox.Text = "" And funcionarioInicialTextBox.Text = "" Then
                    If numericaRadioButton.Checked Then
                        parte_where += " ORDER BY A7.SECAO "
                    ElseIf alfabeticaRadioButton.Checked Then
                        parte_where += " ORDER BY A7.SECAO, A9.NOME "
                    End If
                End If
            End If

            ' The query result fixes which records are printed and in what order. Slips are paired
            ' onto sheets strictly in this order.
            reciboList = New ReciboPagamentoBusiness().VerificaOrdemSelecionada_13(parte_where, Ano, Mes)

            ' Only the printer whose DeviceName equals the combo text receives output. With no
            ' match, or an empty list, nothing is printed and no message appears.
            For Each p As Printer In Printers
                ' The printer is matched by an exact comparison of DeviceName with the combo text.
                ' Every printer in the collection is checked, and each one with that name receives
                ' the whole run.
                If p.DeviceName = impressoraComboBox.Text Then
                    ' The matched printer is kept outside the Try scope so the Catch can still end
                    ' its document after an error.
                    impressoraAtual = p

                    ' Page settings are applied once, before the first slip. They stay on the
                    ' Printer object for later sheets unless a slip sets them again.
                    If reciboList.Count > 0 Then
                        ' ScaleMode 4 is the VB6 character scale: CurrentX counts columns of 120
                        ' twips (1/12 inch) and CurrentY counts rows of 240 twips (1/6 inch).
                        ' PaperSize 1 is Letter, 66 rows tall, so the bottom slip sits about 33
                        ' rows (5.5 inches) below the matching top-slip rows.
                        p.ScaleMode = 4
                        ' The bold 10-cpi draft font set here is replaced by each slip's header
                        ' code, so it governs only the state the printer starts in.
                        p.Font = New System.Drawing.Font("Draft 10cpi", var_tamanho, FontStyle.Bold)
                        p.PaperSize = 1

                        Dim tipo_previdencia As String = enderecoEmpresa.TIPO_PREV
                        ' Clearing both codes before the loop lets the first printed record enter
                        ' the top-half branch, since the codes start out unequal once cod_anterior
                        ' is filled.
                        cod_anterior = ""
                        cod_atual = ""
                        ' Each ReciboPagamento is one employee's slip, and records are visited in
                        ' query order.
                        For Each rec As ReciboPagamento In reciboList

                            ' Judicial-pension slips are skipped unless pensaoCheckBox is checked.
                            ' A skipped record takes no half-sheet, so the pairing continues with
                            ' the next printed record.
                            If rec.PensaoJudicial = "S" And pensaoCheckBox.CheckState = CheckState.Unchecked Then
                            Else

                                ' These resets happen before the half is chosen. Locals declared
                                ' with an initializer, such as BasePrev or Tot_base_IR, are also
                                ' set back to 0 on every pass through the loop.
                                Total_Vencimentos = 0
                                Total_Descontos = 0
                                Resultado_Liquido = 0
                                Total_13 = 0
                                Dim BasePrev As Decimal = 0
                                Dim Tot_base_IR As Decimal = 0
                                Dim Base_FGTS As Decimal = 0
                                Dim PrevIRRF_13 As Decimal = 0
                                Dim Valor_FGTS As Decimal = 0
                                Dim FGTS As Decimal = 0
                                Dim var_desc_depto As String = ""

                                ' Only the very first printed record finds cod_anterior empty.
                                ' After that it holds the code of the last bottom-half slip, or of
                                ' the top slip still waiting for its pair.
                                If cod_anterior = "" Then
                                    ' Filling cod_anterior with the record's code while cod_atual
                                    ' is still empty makes the two differ, which sends this first
                                    ' record to the top half.
                                    cod_anterior = rec.Codigo
                                End If
                                ' Posicao receives InStr's comma position for each amount in turn.
                                ' A result of 0 means the text has no comma.
                                Dim Posicao As Object

                                ' Slips go two per sheet. The first record of a sheet takes this
                                ' top-half branch and sets both codes to its own. The next record
                                ' finds them equal and takes the bottom-half branch, which ends
                                ' the sheet and leaves cod_anterior holding its own code, so the
                                ' record after it starts a new sheet. If a bottom-half record
                                ' repeats the top record's code, the codes stay equal and the
                                ' following record is also printed in the bottom half.
                                If cod_anterior <> cod_atual Then

                                    ' Both codes take this record's code, so the next record
                                    ' compares equal and is printed as the bottom slip of the same
                                    ' sheet.
                                    cod_atual = rec.Codigo
                                    cod_anterior = rec.Codigo

                                    ' VerificaHolerithWeb is used only as a presence check. Its
                                    ' result is not read after the Nothing test.
                                    Dim funcionario As Object = New ReciboPagamentoBusiness().VerificaHolerithWeb(rec.Codigo)
                                    If funcionario Is Nothing Then
                                        ' A code with no data here skips the slip. cod_atual is
                                        ' cleared, so the next record still takes the top half.
                                        cod_atual = ""
                                        ' GoTo fechar jumps to the end of this record's
                                        ' processing. Nothing is drawn for it and the sheet stays
                                        ' open for the next record.
                                        GoTo fechar
                                    End If

                                    ' chapa starts as the raw employee code and is rebuilt for
                                    ' every slip.
                                    chapa = rec.Codigo
                                    ' Pads the code to five digits before the check digit: code
                                    ' 123 with digit 4 prints "00123 - 4". Longer codes are kept
                                    ' whole.
                                    While Len(chapa) < 5
                                        chapa = "0" & chapa
                                    End While

                                    ' The check digit is appended after padding, so it is not
                                    ' counted toward the five-character minimum.
                                    chapa = chapa & " - " & rec.DIGITO


                                    ' Scale, paper and font are set again for each top slip, so
                                    ' any change made while drawing the previous sheet does not
                                    ' carry over.
                                    p.ScaleMode = 4
                                    p.PaperSize = 1
                                    p.FontBold = True
                                    p.Font = New System.Drawing.Font("Draft 10cpi", var_tamanho, FontStyle.Bold)
                                    ' The header block starts at column 0.7 and row 0.5. Each
                                    ' later header row steps down one row, at 1.5 and 2.5.
                                    p.CurrentX = 0.7
                                    p.CurrentY = 0.5
                                    p.Print(nomeEmpresa)
                                    p.FontBold = False

                                    p.CurrentX = 0.7
                                    p.CurrentY = 1.5
                                    ' The state is always printed as SP, whatever the company's
                                    ' city.
                                    p.Print(end1 & " " & Trim(cid) & " / SP")

                                    p.CurrentX = 0.7
                                    p.CurrentY = 2.5
                                    ' Only companies 39 and 15 show the CNPJ on this line.
                                    If [Shared].Empresa = 39 Or [Shared].Empresa = 15 Then
                                        p.Print(complemento & "  CEP:  " & CEP & "  CNPJ:  " & CNPJ)
                                    Else
                                        p.Print(complemento & "  CEP:  " & CEP)
                                    End If
                                    ' The title shares row 2.5 with the complement and CEP,
                                    ' starting at column 60. A long complement line can therefore
                                    ' reach into it.
                                    p.CurrentX = 60
                                    p.CurrentY = 2.5
                                    p.Print("13 º Salário " & " - " & Mes & " / " & Ano)
                                    ' Employee code, digit and name print in bold on row 4.2, with
                                    ' two spaces between the code part and the name.
                                    p.FontBold = True
                                    p.CurrentX = 0.2
                                    p.CurrentY = 4.2
                                    p.Print(chapa & "  " & rec.NOME)
                                    p.FontBold = False
                                    ' The font is recreated without FontStyle.Bold, so the section
                                    ' and function row prints in regular weight.
                                    p.Font = New System.Drawing.Font("Draft 10cpi", var_tamanho)
                                    Dim cod_funcao As String = ""
                                    Dim descr_funcao As String = ""
                                    Dim faixa_sal As String = ""
                                    Dim salario As String = ""

                                    ' cod_funcao defaults to the main function code. Only the
                                    ' FxSal_fc_Calc check below replaces it.
                                    cod_funcao = rec.CGFUNCAO
                                    ' MostrarSegunda True swaps only the description to the
                                    ' commission function; the code and band still come from the
                                    ' main function.
                                    If rec.MostrarSegunda IsNot Nothing Then
                                        If rec.MostrarSegunda = True Then
                                            descr_funcao = rec.DescricaoFComissao
                                        Else
                                            descr_funcao = rec.FUNCDESCR
                                        End If
                                    Else
                                        descr_funcao = rec.FUNCDESCR
                                    End If
                                    ' The band defaults to the main function's FaixaSalarial.
                                    ' salario is set from SalarioFComissao in both cases.
                                    faixa_sal = rec.FaixaSalarial
                                    salario = rec.SalarioFComissao

                                    ' FxSal_fc_Calc True switches code, description and band to
                                    ' the commission function, overriding the choice above.
                                    If Not IsNothing(rec.FxSal_fc_Calc) Then
                                        If rec.FxSal_fc_Calc = True Then
                                            cod_funcao = rec.FuncaoComissao
                                            descr_funcao = rec.DescricaoFComissao
                                            faixa_sal = rec.FxSalFuncaoComissao
                                            salario = rec.SalarioFComissao
                                        End If
                                    End If

                                    ' The section description is cut to 30 characters. A missing
                                    ' one prints a placeholder and the slip continues, unlike a
                                    ' missing department below.
                                    descr_secao = New SecaoBusiness().GetSecaoDescricao(rec.SECAO, Ano, Mes)

                                    If descr_secao IsNot Nothing Then
                                        descr_secao = Mid(descr_secao, 1, 30)
                                    Else
                                        descr_secao = "Seção não encontrada"
                                    End If

                                    ' A department is checked only when set, and its description
                                    ' is looked up per section and period.
                                    If Not IsNothing(rec.Departamento) Then
                                        ' The description is cut to 20 characters and joined as
                                        ' "Dep.<code>-<description>" into var_desc_depto.
                                        Dim var_unidade = New DepartamentoBusiness().GetDescricao(rec.SECAO, rec.Departamento, Ano, Mes)
                                        If var_unidade IsNot Nothing Then
                                            var_desc_depto = "Dep." & rec.Departamento & "-" & Mid(var_unidade, 1, 20)
                                        Else
                                            ' The message names the employee code so the
                                            ' department record can be found and corrected before
                                            ' printing again.
                                            MsgBox("Verifique o departamento cadastrado para o funcionário " & rec.Codigo & "")
                                            ' A department with no description for this section
                                            ' and period stops the whole run after the message.
                                            ' The sheet being composed is ended first.
                                            p.EndDoc()
                                            GoTo sair
                                        End If
                                    End If

                                    ' descr_funcao_taxa is filled only when the form's
                                    ' dt_nasc_carga_horaria_mensal flag is True. It joins the
                                    ' birth date with the monthly hours looked up for the printed
                                    ' function code.
                                    Dim descr_funcao_taxa As String = ""
                                    If dt_nasc_carga_horaria_mensal = True Then
                                        descr_funcao_taxa = "DT. NASC.: " & rec.DataNascimento
                                        descr_funcao_taxa = descr_funcao_taxa & "  HORAS MENSAIS: " & New ReciboPagamentoBusiness().busca_horas_mensais(rec.Codigo, cod_funcao, Ano, Mes)
                                    End If

                                    ' The section and function row sits at row 5.2, one row below
                                    ' the name. The printed function code and band are the ones
                                    ' chosen above.
                                    p.CurrentX = 0.2
                                    p.CurrentY = 5.2
                                    p.Print("SEÇÃO: " & rec.SECAO & "-" & descr_secao & "    FUNÇÃO: " & cod_funcao & " - " & descr_funcao & "  FAIXA: " & faixa_sal)
                                    'Totaliza linhas
                                    Dim totaliza_lin As Decimal
                                    ' Items print one row each from row 8.3. The message sits at
                                    ' row 25 and the totals at 25.3, so about 16 visible items fit
                                    ' before the list runs into them.
                                    totaliza_lin = 8.3
                                    ' Item rows use the 12-cpi draft font, which fits more
                                    ' characters per row than the 10-cpi header font.
                                    p.Font = New System.Drawing.Font("draft 12cpi", var_tamanho)
                                    ' Tot_base_IR is cleared here as well as at the start of the
                                    ' record, so the income-tax base only adds what the item loop
                                    ' below finds for this slip.
                                    Total_Vencimentos = 0
                                    Resultado_Liquido = 0
                                    Tot_base_IR = 0
                                    ' consultaCalculoList is a form-level field replaced for every
                                    ' slip. It supplies the rows printed on the slip, and
                                    ' VerificaItemCalculoMatricial_Verde_13 receives the employee
                                    ' code, Ano and Mes.
                                    consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculoMatricial_Verde_13(rec.Codigo, Ano, Mes)
                                    For Each consultac As ConsultaCalculo In consultaCalculoList
                                        ' itemCODTAB is read for each item. The hidden flag is
                                        ' compared with True after being stored as a String.
                                        Dim itemCODTAB As String = consultac.CODTAB
                                        Dim itemOCULTARHOLLERITH As String = consultac.OcultoHollerith
                                        ' Hidden items take no row. They are not printed and are
                                        ' not added to the earnings, deductions or net shown on
                                        ' the slip.
                                        If itemOCULTARHOLLERITH = True Then
                                            'não imprime item oculto para holerith
                                        Else
                                            ' Item number and description print in bold at columns
                                            ' 0.2 and 5 on the current row. The font stays bold
                                            ' for the quantity and amount that follow.
                                            p.FontBold = True
                                            p.CurrentX = 0.2
                                            p.CurrentY = totaliza_lin
                                            p.Print(consultac.Item)
                                            p.CurrentX = 5
                                            p.CurrentY = totaliza_lin
                                            p.Print(consultac.Descricao)
                                            ' Column 43.8 holds exactly one of three things: an
                                            ' installment count, a reference value, or the item's
                                            ' hours.
                                            p.CurrentX = 43.8
                                            p.CurrentY = totaliza_lin
                                            ' Two lookups are made for every visible item, each
                                            ' keyed by employee code, item number and the record's
                                            ' own Ano and Mes. The reference lookup also takes the
                                            ' item's table.
                                            Dim QtdParc = New FuncionarioBusiness().VerificaParcelas(rec.Codigo, consultac.Item, rec.Ano, rec.Mes)
                                            Dim referenciaLanc = New FuncionarioBusiness().VerificaReferenciaItem(rec.Codigo, consultac.Item, rec.Ano, rec.Mes, consultac.CODTAB)
                                            ' An installment record wins over a reference value; 3
                                            ' of 10 installments prints "3/10". Qtdp is cleared
                                            ' after printing, so it holds no text when the next
                                            ' item is checked.
                                            If QtdParc IsNot Nothing Then
                                                Qtdp = CInt(QtdParc.QUANTIDADE) & "/" & CInt(QtdParc.PARCELAS)
                                            ElseIf referenciaLanc IsNot Nothing Then
                                                If referenciaLanc.ReferenciaItem <> "" Then
                                                    Qtdp = referenciaLanc.ReferenciaItem
                                                End If
                                            End If

                                            ' An empty Qtdp falls through to the hours branch.
                                            If Qtdp <> "" Then
                                                p.Print(Qtdp)
                                                Qtdp = ""
                                            Else

                                                ' With no installment or reference, the hours go in
                                                ' the same column: zero prints as "0", other values
                                                ' are trimmed as below.
                                                If consultac.Horas = 0 Then
                                                    p.Print("0")
                                                Else
                                                    ' Hours stored as the text "0,0000" or "0" are
                                                    ' replaced by vbNullString, so the column is left
                                                    ' blank.
                                                    If consultac.Horas = "0,0000" Or consultac.Horas = "0" Then
                                                        consultac.Horas = vbNullString
                                                    Else
                                                        ' Keeps one decimal digit, or none when the decimals
                                                        ' are zero: "8,5000" becomes "8,5", "7,25" becomes
                                                        ' "7,2" and "8,0000" or "8" becomes "8". The trimmed
                                                        ' text is written back into the item.
                                                        Dim varHoras As String() = Split(consultac.Horas, ",")
                                                        ' The digits after the comma are read with CInt:
                                                        ' "8,5000" gives 5000 and "8,0000" gives 0. A value
                                                        ' with no comma gives 0 and takes the whole-number
                                                        ' branch.
                                                        Dim ParteDecimal = If(varHoras.Length > 1, CInt(varHoras(1)), 0)
                                                        If ParteDecimal <> "0" Then
                                                            Dim PosicaoVr1 As Integer = InStr(consultac.Horas, ",")
                                                            PosicaoVr1 = PosicaoVr1 + 1
                                                            ' Mid keeps everything up to the comma position plus
                                                            ' one. In "8,5000" the comma is at 2, so the first
                                                            ' three characters, "8,5", remain.
                                                            consultac.Horas = Mid(consultac.Horas, 1, PosicaoVr1)
                                                            consultac.Horas = consultac.Horas
                                                        Else
                                                            consultac.Horas = varHoras(0)
                                                        End If
                                                    End If
                                                    ' The trimmed hours are printed at column 43.8, and
                                                    ' the item now holds the trimmed text.
                                                    p.Print(consultac.Horas)
                                                End If
                                            End If
7:
                                            ' The item numbered pr_base is the social-security
                                            ' base, and its value becomes the 13th-salary base
                                            ' printed at row 29. Only visible items reach this
                                            ' check.
                                            If consultac.Item = pr_base Then ' se é base do INSS
                                                ' Total_13 takes the item's value directly. A later
                                                ' visible item with the same number would overwrite
                                                ' it.
                                                Total_13 = consultac.Valor
                                            End If

                                            ' Item numbers below 500 are earnings and add to
                                            ' Total_Vencimentos. Numbers of 500 and above are
                                            ' deductions and add to Total_Descontos. The same
                                            ' split sets the sign in the income-tax base below.
                                            If consultac.Item < 500 Then
                                                p.CurrentY = totaliza_lin
                                                ' The comma position from InStr feeds the alignment
                                                ' arithmetic below. Position 0 means a value with no
                                                ' decimal part.
                                                Posicao = InStr(consultac.Valor, ",")
                                                ' Right-aligns the value so it ends at ScaleWidth -
                                                ' 30 for earnings. With no comma, 3 columns are
                                                ' added for the decimals; with exactly one decimal
                                                ' digit, 1 column is added. For "1234", "1234,5" and
                                                ' "1234,56" the start is ScaleWidth - 37 in each
                                                ' case, so a seven-character amount ends at
                                                ' ScaleWidth - 30.
                                                If Posicao = 0 Then
                                                    p.CurrentX = p.ScaleWidth - (30 + Len(consultac.Valor) + 3)
                                                Else
                                                    Dim TotalC = Len(consultac.Valor)
                                                    Dim Acresc As Object
                                                    ' Acresc counts the characters after the comma and
                                                    ' keeps only an exact 1. "1234,56" (seven
                                                    ' characters, comma at 5) gives 2, which becomes 0.
                                                    Acresc = TotalC - Posicao
                                                    If Acresc <> 1 Then
                                                        Acresc = 0
                                                    End If
                                                    p.CurrentX = p.ScaleWidth - (30 + Acresc + Len(consultac.Valor))
                                                End If
                                                ' The amount is printed through FormatDecimal with
                                                ' two decimals. The start column was computed from
                                                ' the raw text, not from the formatted one.
                                                p.Print(FormatDecimal(consultac.Valor, 2))
                                                ' CDbl reads the item's text in the current culture.
                                                ' A value that is not a number raises an exception,
                                                ' and the run stops through the Catch.
                                                Total_Vencimentos = Total_Vencimentos + CDbl(consultac.Valor)
                                            Else
                                                ' Deduction amounts print on the same row as their
                                                ' item, in a column further right than earnings.
                                                p.CurrentY = totaliza_lin
                                                Posicao = InStr(consultac.Valor, ",")
                                                If Posicao = 0 Then
                                                    ' Same alignment as the earnings column, but ending
                                                    ' at ScaleWidth - 15 for deductions.
                                                    p.CurrentX = p.ScaleWidth - (15 + Len(consultac.Valor) + 3)
                                                Else
                                                    Dim TotalC = Len(consultac.Valor)
                                                    Dim Acresc As Object
                                                    Acresc = TotalC - Posicao
                                                    If Acresc <> 1 Then
                                                        Acresc = 0
                                                    End If
                                                    p.CurrentX = p.ScaleWidth - (15 + Acresc + Len(consultac.Valor))
                                                End If
                                                p.Print(FormatDecimal(consultac.Valor, 2))
                                                ' Deductions build Total_Descontos by the same CDbl
                                                ' conversion used for earnings.
                                                Total_Descontos = Total_Descontos + CDbl(consultac.Valor)
                                            End If
                                            ' The next visible item prints one row lower. Hidden
                                            ' items do not advance the row.
                                            totaliza_lin = totaliza_lin + 1
                                        End If
1:
                                    Next

                                    ' Net is earnings minus deductions, each counted only when
                                    ' positive. 1500,00 earned and 200,00 deducted gives 1300,00.
                                    ' No earnings and 120,00 deducted gives -120,00.
                                    If Total_Vencimentos > 0 Then
                                        Resultado_Liquido = Total_Vencimentos

                                    End If
                                    If Total_Descontos > 0 Then
                                        Resultado_Liquido = Resultado_Liquido - Total_Descontos
                                    End If


                                    ' BUSCA_PREV supplies the social-security and FGTS bases for
                                    ' this employee and period. A Nothing result leaves all three
                                    ' bases at 0.
                                    Dim prev = New ReciboPagamentoBusiness().BUSCA_PREV(rec.Codigo, Ano, Mes)

                                    If prev IsNot Nothing Then

                                        ' Both checks must pass. A found row with a non-date
                                        ' DTFGTS or a non-numeric BASEFGTS still prints an FGTS
                                        ' base and amount of 0,00.
                                        If IsDate(prev.DTFGTS) = False Or IsNumeric(prev.BASEFGTS) = False Then
                                            Base_FGTS = 0
                                            Valor_FGTS = 0
                                        Else

                                            ' The FGTS amount shown is 8% of its base; a base of
                                            ' 2500,00 gives 200,00. With no BUSCA_PREV row, all
                                            ' three bases stay 0 and print as "0,00".
                                            Valor_FGTS = ((prev.BASEFGTS * 8) / 100)
                                            Base_FGTS = prev.BASEFGTS
                                        End If
                                        ' BasePrev is taken whenever a row exists, whatever the
                                        ' outcome of the FGTS checks above.
                                        BasePrev = prev.BASEPREV

                                    End If

                                    ' itemList is a separate form-level list from VerificaItem_13,
                                    ' used only to build the tax base and Total_Itens.
                                    itemList = New ReciboPagamentoBusiness().VerificaItem_13(rec.Codigo, Ano, Mes)

                                    If itemList IsNot Nothing Then
                                        ' The table-21 value is read once per slip and decides
                                        ' which rule the loop below applies to every item.
                                        Dim codTab21 As Integer = New ReciboPagamentoBusiness().VerificaCodTabela21(Ano, Mes)
                                        Dim valorCodTab21 As Integer
                                        valorCodTab21 = codTab21
                                        For Each TotalI As ConsultaCalculo In itemList
                                            ' Each item's CODTAB and INCIRRF are read straight
                                            ' from the lookup result. A Nothing result would throw
                                            ' and end the run through the Catch.
                                            Dim code = New ReciboPagamentoBusiness().VerificaCODTAB(TotalI.Item, Ano, Mes)
                                            ' When VerificaCodTabela21 returns 0, every item
                                            ' flagged INCIRRF "S" counts toward the income-tax
                                            ' base; otherwise items of table 04 are left out.
                                            ' Items of table 11 or 14 set Total_Itens instead and
                                            ' never reach the tax base.
                                            If valorCodTab21 = 0 Then
                                                If code.CODTAB = "11" Or code.CODTAB = "14" Then  ' Se é total de proventos  
                                                    Total_Itens = TotalI.Valor

                                                ElseIf code.INCIRRF = "S" Then ' Se é base de IR

                                                    ' Earnings add to the tax base and deductions
                                                    ' subtract: 3000,00 earned and 330,00 deducted, both
                                                    ' flagged, give 2670,00. This list comes from
                                                    ' VerificaItem_13 and is not filtered by the hidden
                                                    ' flag.
                                                    If TotalI.Item < 500 Then
                                                        Tot_base_IR = Tot_base_IR + CDbl(TotalI.Valor)
                                                    Else
                                                        Tot_base_IR = Tot_base_IR - CDbl(TotalI.Valor)
                                                    End If
                                                End If

                                            Else

                                                If code.CODTAB = "11" Or code.CODTAB = "14" Then  ' Se é total de proventos  
                                                    Total_Itens = TotalI.Valor

                                                ElseIf code.INCIRRF = "S" And code.CODTAB <> "04" Then ' Se é base de IR

                                                    ' When a table-21 value is present, items of table
                                                    ' 04 are left out even if flagged for the tax base.
                                                    ' Otherwise the sign rule is the same: below 500
                                                    ' adds and 500 or more subtracts.
                                                    If TotalI.Item < 500 Then
                                                        Tot_base_IR = Tot_base_IR + CDbl(TotalI.Valor)
                                                    Else
                                                        Tot_base_IR = Tot_base_IR - CDbl(TotalI.Valor)
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If
                                    '' Imprimir Valor Des 13º

                                    Dim Lista1 = New ReciboPagamentoBusiness().VerificaCodTabela13(Ano, Mes)
                                    ' Each code from VerificaCodTabela13 is looked up for this
                                    ' employee. The last one found decides PrevIRRF_13, and a
                                    ' found row with no Horas resets it to 0. The value is read
                                    ' from Horas and printed as the last base, at column 77.
                                    For Each itemCodiTab In Lista1
                                        ' VerificaFXIRRF_13 is looked up for every table code, so
                                        ' the number of database calls grows with the length of
                                        ' Lista1.
                                        Dim code = New ReciboPagamentoBusiness().VerificaFXIRRF_13(rec.Codigo, itemCodiTab, Ano, Mes)
                                        If code IsNot Nothing Then
                                            If Not IsNothing(code.Horas) Then
                                                ' Horas is converted into the Decimal PrevIRRF_13.
                                                ' Text that is not a number raises an exception.
                                                PrevIRRF_13 = code.Horas
                                            Else
                                                PrevIRRF_13 = 0
                                            End If

                                        End If
                                    Next
                                    ' The totals row uses a bold 10-cpi font at row 25.3, starting
                                    ' from column 54.
                                    p.Font = New System.Drawing.Font("Draft 10cpi", var_tamanho, FontStyle.Bold)
                                    p.CurrentX = 54
                                    p.CurrentY = 25.3
                                    ' A zero total prints "0,00" at the fixed column 54 instead of
                                    ' the right-aligned position.
                                    If Total_Vencimentos = 0 Then
                                        p.Print("0,00")
                                    Else
                                        ' InStr turns the Decimal into text using the current
                                        ' culture, so the comma is found only where it is the
                                        ' decimal separator, as in pt-BR.
                                        Posicao = InStr(Total_Vencimentos, ",")
                                        If Posicao = 0 Then
                                            ' The earnings total is aligned with the same
                                            ' ScaleWidth - 30 rule as each earnings item, so it
                                            ' lines up under their amounts.
                                            p.CurrentX = (p.ScaleWidth - (30 + Len(CStr(Total_Vencimentos)) + 3))
                                        Else
                                            Dim TotalC = Len(CStr(Total_Vencimentos))
                                            Dim Acresc As Object
                                            Acresc = TotalC - Posicao
                                            If Acresc <> 1 Then
                                                Acresc = 0
                                            End If
                                            p.CurrentX = (p.ScaleWidth - (30 + Acresc + Len(CStr(Total_Vencimentos))))
                                        End If
                                        p.Print(FormatDecimal(Total_Vencimentos, 2))
                                    End If

                                    ' Assigning Total_Descontos to the String total gives its
                                    ' culture text, whose length sets the deduction total's start
                                    ' column.
                                    p.CurrentX = 72
                                    p.CurrentY = 25.3
                                    total = Total_Descontos
                                    Posicao = InStr(Total_Descontos, ",")
                                    ' On the top slip, a zero deduction total prints nothing.
                                    If Total_Descontos = 0 Then

                                    Else
                                        If Posicao = 0 Then
                                            ' The deduction total uses 18 in place of the 15 used
                                            ' for deduction items, which shifts it three columns
                                            ' further left.
                                            p.CurrentX = p.ScaleWidth - (18 + Len(total) + 3)
                                        Else
                                            Dim TotalC = Len(total)
                                            Dim Acresc As Object
                                            Acresc = TotalC - Posicao
                                            If Acresc <> 1 Then
                                                Acresc = 0
                                            End If
                                            p.CurrentX = p.ScaleWidth - (18 + Acresc + Len(total))
                                        End If

                                        p.Print(FormatDecimal(Total_Descontos, 2))
                                    End If

                                    ' BuscaMensagem is called with the employee code. Its text
                                    ' prints between asterisks in bold 12-cpi on row 25, just
                                    ' above the totals row.
                                    p.Font = New System.Drawing.Font("DRAFT 12CPI", var_tamanho, FontStyle.Bold)
                                    p.CurrentX = 0.7
                                    p.CurrentY = 25
                                    Dim msg_ocorrencia As String
                                    msg_ocorrencia = BuscaMensagem(rec.Codigo)
                                    p.Print("*  " & msg_ocorrencia & "  *")
                                    ' The bank account prints in regular 10-cpi at row 26.7, a
                                    ' little above the net amount's row at 26.9.
                                    p.Font = New System.Drawing.Font("DRAFT 10CPI", var_tamanho)
                                    p.CurrentX = 0.7
                                    p.CurrentY = 26.7
                                    p.Print("CONTA BANCÁRIA: " & rec.NROCONTA)

                                    p.FontBold = True
                                    p.CurrentY = 26.9
                                    ' total is refreshed only for a non-zero net. In the zero case
                                    ' the alignment branch that reads it is not taken.
                                    If Resultado_Liquido <> 0 Then
                                        total = Resultado_Liquido
                                    End If
                                    Posicao = InStr(Resultado_Liquido, ",")
                                    If Resultado_Liquido = 0 Then
                                        p.Print("0,00")
                                        p.CurrentX = p.ScaleWidth - 22
                                    Else
                                        If Posicao = 0 Then
                                            ' The net amount uses the same ScaleWidth - 18 rule as
                                            ' the deduction total, so the two line up in one
                                            ' column.
                                            p.CurrentX = p.ScaleWidth - (18 + Len(CStr(Resultado_Liquido)) + 3)
                                        Else
                                            Dim TotalC = Len(total)
                                            Dim Acresc As Object
                                            Acresc = TotalC - Posicao
                                            If Acresc <> 1 Then
                                                Acresc = 0
                                            End If
                                            p.CurrentX = p.ScaleWidth - (18 + Acresc + Len(total))
                                        End If

                                        ' The net amount is the only amount in this block printed
                                        ' with FontBold set, which is turned off right after.
                                        p.Print(FormatDecimal(Resultado_Liquido, 2))
                                    End If

                                    p.FontBold = False
                                    ' With no social-security base item, or a zero one, the
                                    ' 13th-salary base shows the earnings total.
                                    If Total_13 = 0 Then
                                        Total_13 = Total_Vencimentos
                                    End If
                                    ' The bases row at 29 has six fixed columns: 8, 19, 36, 50, 66
                                    ' and 77. Each amount prints left-aligned at its column, and a
                                    ' zero amount prints "0,00".
                                    p.CurrentX = 8
                                    p.CurrentY = 29
                                    If Total_13 = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(Total_13, 2))
                                    End If

                                    p.CurrentX = 19
                                    p.CurrentY = 29
                                    ' BasePrev is 0 when no BUSCA_PREV row exists, so this column
                                    ' shows 0,00 in that case.
                                    If BasePrev = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(BasePrev, 2))
                                    End If

                                    ' The FGTS base and amount go through total, so FormatDecimal
                                    ' receives their text form.
                                    total = Base_FGTS
                                    p.CurrentX = 36
                                    p.CurrentY = 29
                                    If Base_FGTS = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                    total = Valor_FGTS
                                    p.CurrentX = 50
                                    p.CurrentY = 29
                                    If Valor_FGTS = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                    ' A negative tax base, where flagged deductions exceed flagged
                                    ' earnings, is printed as such.
                                    total = Tot_base_IR
                                    p.CurrentX = 66
                                    p.CurrentY = 29
                                    If Tot_base_IR = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If
                                    total = PrevIRRF_13
                                    p.CurrentX = 77
                                    p.CurrentY = 29
                                    If PrevIRRF_13 = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                Else
85:
                                    ' The bottom-half slip repeats the top-half layout about 33
                                    ' rows lower.
                                    Total_Vencimentos = 0
                                    ' Tot_base_IR and PrevIRRF_13 are not cleared here. They start
                                    ' at 0 from their declarations at the top of the record's
                                    ' pass.
                                    Total_Descontos = 0
                                    Resultado_Liquido = 0
                                    Total_13 = 0
                                    BasePrev = 0
                                    Valor_FGTS = 0
                                    Base_FGTS = 0
                                    FGTS = 0
                                    var_desc_depto = ""

                                    ' The code is padded to five digits and the check digit
                                    ' appended, exactly as for the top slip.
                                    chapa = rec.Codigo
                                    While Len(chapa) < 5
                                        chapa = "0" & chapa
                                    End While

                                    chapa = chapa & " - " & rec.DIGITO


                                    ' Only ScaleMode is set again here. PaperSize keeps the value
                                    ' set for the top slip.
                                    p.ScaleMode = 4
                                    p.FontBold = True
                                    p.Font = New System.Drawing.Font("Draft 10cpi", var_tamanho, FontStyle.Bold)
                                    p.CurrentX = 0.7
                                    ' Header rows 33.5, 34.5 and 35.5 are the top slip's 0.5, 1.5
                                    ' and 2.5 moved down by 33.
                                    p.CurrentY = 33.5
                                    p.Print(nomeEmpresa)
                                    p.FontBold = False

                                    p.CurrentX = 0.7
                                    p.CurrentY = 34.5
                                    ' The same address text as the top slip, with two spaces
                                    ' before the city instead of one.
                                    p.Print(end1 & "  " & Trim(cid) & " / SP")

                                    p.CurrentX = 0.7
                                    p.CurrentY = 35.5
                                    ' The company check matches the top slip, with slightly
                                    ' different spacing around the CNPJ label.
                                    If [Shared].Empresa = 39 Or [Shared].Empresa = 15 Then
                                        p.Print(complemento & "  CEP:  " & CEP & " CNPJ: " & CNPJ)
                                    Else
                                        p.Print(complemento & "  CEP:  " & CEP)
                                    End If

                                    p.CurrentX = 60
                                    p.CurrentY = 35.5
                                    p.Print("13 º Salário " & " - " & Mes & " / " & Ano)
                                    p.FontBold = True
                                    ' Code and name print on row 37.2, matching the top slip's
                                    ' 4.2, with a single space between them.
                                    p.CurrentX = 0.2
                                    p.CurrentY = 37.2
                                    p.Print(chapa & " " & rec.NOME)
                                    p.FontBold = False
                                    p.Font = New System.Drawing.Font("Draft 10cpi", var_tamanho)
                                    Dim cod_funcao As String = ""
                                    Dim descr_funcao As String = ""
                                    Dim faixa_sal As String = ""
                                    Dim salario As String = ""


                                    ' The function choice repeats the top-half rules, so both
                                    ' halves of a sheet use the same logic for their own employee.
                                    cod_funcao = rec.CGFUNCAO
                                    If rec.MostrarSegunda IsNot Nothing Then
                                        If rec.MostrarSegunda = True Then
                                            descr_funcao = rec.DescricaoFComissao
                                        Else
                                            descr_funcao = rec.FUNCDESCR
                                        End If
                                    Else
                                        descr_funcao = rec.FUNCDESCR
                                    End If
                                    faixa_sal = rec.FaixaSalarial
                                    salario = rec.SalarioFComissao

                                    If Not IsNothing(rec.FxSal_fc_Calc) Then
                                        If rec.FxSal_fc_Calc = True Then
                                            cod_funcao = rec.FuncaoComissao
                                            descr_funcao = rec.DescricaoFComissao
                                            faixa_sal = rec.FxSalFuncaoComissao
                                            salario = rec.SalarioFComissao
                                        End If
                                    End If


                                    ' The section lookup and the 30-character cut match the top
                                    ' slip.
                                    descr_secao = New SecaoBusiness().GetSecaoDescricao(rec.SECAO, Ano, Mes)

                                    If descr_secao IsNot Nothing Then
                                        descr_secao = Mid(descr_secao, 1, 30)
                                    Else
                                        descr_secao = "Seção não encontrada"
                                    End If

                                    ' A department without a description stops the run here too,
                                    ' after ending the sheet that holds the top slip.
                                    If Not IsNothing(rec.Departamento) Then
                                        Dim var_unidade = New DepartamentoBusiness().GetDescricao(rec.SECAO, rec.Departamento, Ano, Mes)
                                        If var_unidade IsNot Nothing Then
                                            var_desc_depto = "Dep." & rec.Departamento & "-" & Mid(var_unidade, 1, 20)
                                        Else
                                            MsgBox("Verifique o departamento cadastrado para o funcionário " & rec.Codigo & "")
                                            p.EndDoc()
                                            GoTo sair
                                        End If
                                    End If

                                    Dim descr_funcao_taxa As String = ""
                                    If dt_nasc_carga_horaria_mensal = True Then
                                        descr_funcao_taxa = "DT. NASC.: " & rec.DataNascimento
                                        ' CLng converts the chosen function code before the hours
                                        ' lookup. A code that is not numeric raises an exception
                                        ' and ends the run through the Catch.
                                        descr_funcao_taxa = descr_funcao_taxa & "  HORAS MENSAIS: " & New ReciboPagamentoBusiness().busca_horas_mensais(rec.Codigo, CLng(cod_funcao), Ano, Mes)
                                    End If

                                    ' The section and function row sits at 38.2, 33 rows below the
                                    ' top slip's 5.2.
                                    p.CurrentX = 0.2
                                    p.CurrentY = 38.2
                                    p.Print("SEÇÃO: " & rec.SECAO & "-" & descr_secao & "    FUNÇÃO: " & cod_funcao & " - " & descr_funcao & "     FAIXA: " & faixa_sal)


                                    'Totaliza linhas
                                    Dim totaliza_lin As Decimal
                                    ' Bottom-slip item rows start 33 rows below the top slip's
                                    ' 8.3. The message at 57.5 again leaves room for about 16
                                    ' items.
                                    totaliza_lin = 41.3
                                    p.Font = New System.Drawing.Font("draft 12cpi", var_tamanho)
                                    ' The previdence and FGTS bases are cleared again before
                                    ' BUSCA_PREV fills them for this employee.
                                    BasePrev = 0
                                    Valor_FGTS = 0
                                    Base_FGTS = 0
                                    ' The item list is fetched again for the bottom employee and
                                    ' replaces the top slip's list in the form-level field.
                                    consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculoMatricial_Verde_13(rec.Codigo, Ano, Mes)
                                    For Each consultac As ConsultaCalculo In consultaCalculoList
                                        Dim itemCODTAB As String = consultac.CODTAB
                                        Dim itemOCULTARHOLLERITH As String = consultac.OcultoHollerith
                                        If itemOCULTARHOLLERITH = True Then
                                            'não imprime item oculto para holerith
                                        Else
                                            p.FontBold = True
                                            p.CurrentX = 0.2
                                            p.CurrentY = totaliza_lin
                                            p.Print(consultac.Item)
                                            p.CurrentX = 5
                                            p.CurrentY = totaliza_lin
                                            p.Print(consultac.Descricao)
                                            p.CurrentX = 43.8
                                            p.CurrentY = totaliza_lin
                                            Dim QtdParc = New FuncionarioBusiness().VerificaParcelas(rec.Codigo, consultac.Item, rec.Ano, rec.Mes)
                                            Dim referenciaLanc = New FuncionarioBusiness().VerificaReferenciaItem(rec.Codigo, consultac.Item, rec.Ano, rec.Mes, consultac.CODTAB)
                                            ' The installment and reference choice follows the
                                            ' same order as on the top slip.
                                            If QtdParc IsNot Nothing Then
                                                Qtdp = CInt(QtdParc.QUANTIDADE) & "/" & CInt(QtdParc.PARCELAS)
                                            ElseIf referenciaLanc IsNot Nothing Then
                                                If referenciaLanc.ReferenciaItem <> "" Then
                                                    Qtdp = referenciaLanc.ReferenciaItem
                                                End If
                                            End If

                                            If Qtdp <> "" Then
                                                p.Print(Qtdp)
                                                Qtdp = ""
                                            Else
                                                ' The hours formatting repeats the top-half rules,
                                                ' and it also writes the trimmed text back into the
                                                ' item.
                                                If consultac.Horas = 0 Then
                                                    p.Print("0")
                                                Else
                                                    If consultac.Horas = "0,0000" Or consultac.Horas = "0" Then
                                                        consultac.Horas = vbNullString
                                                    Else
                                                        Dim varHoras As String() = Split(consultac.Horas, ",")
                                                        Dim ParteDecimal = If(varHoras.Length > 1, CInt(varHoras(1)), 0)
                                                        If ParteDecimal <> "0" Then
                                                            Dim PosicaoVr1 As Integer = InStr(consultac.Horas, ",")
                                                            PosicaoVr1 = PosicaoVr1 + 1
                                                            consultac.Horas = Mid(consultac.Horas, 1, PosicaoVr1)
                                                            consultac.Horas = consultac.Horas
                                                        Else
                                                            consultac.Horas = varHoras(0)
                                                        End If
                                                    End If
                                                    p.Print(consultac.Horas)
                                                End If
                                            End If
17:
                                            ' The social-security base item is detected the same
                                            ' way as on the top slip.
                                            If consultac.Item = pr_base Then ' se é base do INSS
                                                Total_13 = consultac.Valor
                                            End If

                                            ' Earnings and deductions are split at item 500 and
                                            ' aligned at ScaleWidth - 30 and - 15, as on the top
                                            ' slip.
                                            If consultac.Item < 500 Then
                                                p.CurrentY = totaliza_lin
                                                Posicao = InStr(consultac.Valor, ",")
                                                If Posicao = 0 Then
                                                    p.CurrentX = p.ScaleWidth - (30 + Len(consultac.Valor) + 3)
                                                Else
                                                    Dim TotalC = Len(consultac.Valor)
                                                    Dim Acresc As Object
                                                    Acresc = TotalC - Posicao
                                                    If Acresc <> 1 Then
                                                        Acresc = 0
                                                    End If
                                                    p.CurrentX = p.ScaleWidth - (30 + Acresc + Len(consultac.Valor))
                                                End If
                                                p.Print(FormatDecimal(consultac.Valor, 2))
                                                Total_Vencimentos = Total_Vencimentos + CDbl(consultac.Valor)
                                            Else
                                                p.CurrentY = totaliza_lin
                                                Posicao = InStr(consultac.Valor, ",")
                                                If Posicao = 0 Then
                                                    p.CurrentX = p.ScaleWidth - (15 + Len(consultac.Valor) + 3)
                                                Else
                                                    Dim TotalC = Len(consultac.Valor)
                                                    Dim Acresc As Object
                                                    Acresc = TotalC - Posicao
                                                    If Acresc <> 1 Then
                                                        Acresc = 0
                                                    End If
                                                    p.CurrentX = p.ScaleWidth - (15 + Acresc + Len(consultac.Valor))
                                                End If
                                                p.Print(FormatDecimal(consultac.Valor, 2))
                                                Total_Descontos = Total_Descontos + CDbl(consultac.Valor)
                                            End If
                                            ' Rows advance one per visible item from 41.3.
                                            totaliza_lin = totaliza_lin + 1
                                        End If
2:
                                    Next

                                    ' The net is computed the same way as on the top slip:
                                    ' positive earnings minus positive deductions.
                                    If Total_Vencimentos > 0 Then
                                        Resultado_Liquido = Total_Vencimentos

                                    End If
                                    If Total_Descontos > 0 Then
                                        Resultado_Liquido = Resultado_Liquido - Total_Descontos
                                    End If


                                    Dim prev = New ReciboPagamentoBusiness().BUSCA_PREV(rec.Codigo, Ano, Mes)

                                    If prev IsNot Nothing Then

                                        ' The FGTS validity checks and the 8% amount match the top
                                        ' slip.
                                        If IsDate(prev.DTFGTS) = False Or IsNumeric(prev.BASEFGTS) = False Then
                                            Base_FGTS = 0
                                            Valor_FGTS = 0
                                        Else

                                            Valor_FGTS = ((prev.BASEFGTS * 8) / 100)
                                            Base_FGTS = prev.BASEFGTS

                                        End If
                                        BasePrev = prev.BASEPREV

                                    End If

                                    itemList = New ReciboPagamentoBusiness().VerificaItem_13(rec.Codigo, Ano, Mes)

                                    If itemList IsNot Nothing Then
                                        ' The table-21 value is read again for this employee's
                                        ' slip and selects the same two tax-base rules.
                                        Dim codTab21 As Integer = New ReciboPagamentoBusiness().VerificaCodTabela21(Ano, Mes)
                                        Dim valorCodTab21 As Integer
                                        valorCodTab21 = codTab21
                                        For Each TotalI As ConsultaCalculo In itemList
                                            Dim code = New ReciboPagamentoBusiness().VerificaCODTAB(TotalI.Item, Ano, Mes)
                                            If valorCodTab21 = 0 Then
                                                If code.CODTAB = "11" Or code.CODTAB = "14" Then  ' Se é total de proventos  
                                                    Total_Itens = TotalI.Valor

                                                ElseIf code.INCIRRF = "S" Then ' Se é base de IR

                                                    If TotalI.Item < 500 Then
                                                        Tot_base_IR = Tot_base_IR + CDbl(TotalI.Valor)
                                                    Else
                                                        Tot_base_IR = Tot_base_IR - CDbl(TotalI.Valor)
                                                    End If
                                                End If

                                            Else

                                                If code.CODTAB = "11" Or code.CODTAB = "14" Then  ' Se é total de proventos  
                                                    Total_Itens = TotalI.Valor

                                                ElseIf code.INCIRRF = "S" And code.CODTAB <> "04" Then ' Se é base de IR

                                                    If TotalI.Item < 500 Then
                                                        Tot_base_IR = Tot_base_IR + CDbl(TotalI.Valor)
                                                    Else
                                                        Tot_base_IR = Tot_base_IR - CDbl(TotalI.Valor)
                                                    End If
                                                End If
                                            End If
                                        Next
                                    End If

                                    '' Imprimir Valor Des 13º


                                    Dim Lista1 = New ReciboPagamentoBusiness().VerificaCodTabela13(Ano, Mes)
                                    ' As on the top slip, the last code found decides PrevIRRF_13.
                                    For Each itemCodiTab In Lista1
                                        Dim code = New ReciboPagamentoBusiness().VerificaFXIRRF_13(rec.Codigo, itemCodiTab, Ano, Mes)
                                        If code IsNot Nothing Then
                                            If Not IsNothing(code.Horas) Then
                                                PrevIRRF_13 = code.Horas
                                            Else
                                                PrevIRRF_13 = 0
                                            End If
                                        End If
                                    Next


                                    ' Bottom totals sit at row 58, 32.7 rows below the top slip's
                                    ' 25.3.
                                    p.Font = New System.Drawing.Font("Draft 10cpi", var_tamanho, FontStyle.Bold)
                                    p.CurrentX = 54
                                    p.CurrentY = 58
                                    If Total_Vencimentos = 0 Then
                                        p.Print("0,00")
                                    Else
                                        Posicao = InStr(Total_Vencimentos, ",")
                                        If Posicao = 0 Then
                                            ' The earnings total on this slip is aligned with 35
                                            ' instead of the 30 used on the top slip and for the
                                            ' items, so it sits five columns further left.
                                            p.CurrentX = p.ScaleWidth - (35 + Len(CStr(Total_Vencimentos)) + 3)
                                        Else
                                            Dim TotalC = Len(CStr(Total_Vencimentos))
                                            Dim Acresc As Object
                                            Acresc = TotalC - Posicao
                                            If Acresc <> 1 Then
                                                Acresc = 0
                                            End If
                                            p.CurrentX = p.ScaleWidth - (35 + Acresc + Len(CStr(Total_Vencimentos)))
                                        End If
                                        p.Print(FormatDecimal(Total_Vencimentos, 2))
                                    End If
                                    ' total is refreshed only for a positive deduction total. The
                                    ' zero case prints "0,00" without reading it.
                                    p.CurrentX = 72
                                    p.CurrentY = 58
                                    If Total_Descontos > 0 Then
                                        total = Total_Descontos
                                    End If
                                    Posicao = InStr(Total_Descontos, ",")
                                    ' On the bottom slip, a zero deduction total prints "0,00" at
                                    ' column 72.
                                    If Total_Descontos = 0 Then
                                        p.Print("0,00")
                                        p.CurrentX = p.ScaleWidth - 22
                                    Else
                                        If Posicao = 0 Then
                                            ' The deduction total uses the same ScaleWidth - 18
                                            ' rule as on the top slip.
                                            p.CurrentX = p.ScaleWidth - (18 + Len(total) + 3)
                                        Else
                                            Dim TotalC = Len(total)
                                            Dim Acresc As Object
                                            Acresc = TotalC - Posicao
                                            If Acresc <> 1 Then
                                                Acresc = 0
                                            End If
                                            p.CurrentX = p.ScaleWidth - (18 + Acresc + Len(total))
                                        End If

                                        p.Print(FormatDecimal(Total_Descontos, 2))
                                    End If
                                    ' The message prints on row 57.5, just above the totals at 58.
                                    p.Font = New System.Drawing.Font("DRAFT 12CPI", var_tamanho, FontStyle.Bold)
                                    p.CurrentX = 0.7
                                    p.CurrentY = 57.5
                                    Dim msg_ocorrencia As String
                                    msg_ocorrencia = BuscaMensagem(rec.Codigo)
                                    p.Print("*  " & msg_ocorrencia & "  *")

                                    ' The bank account on this slip prints in bold 10-cpi at row
                                    ' 59.7, unlike the regular weight used on the top slip.
                                    p.Font = New System.Drawing.Font("DRAFT 10CPI", var_tamanho, FontStyle.Bold)
                                    p.CurrentX = 0.7
                                    p.CurrentY = 59.7
                                    p.Print("CONTA BANCÁRIA: " & rec.NROCONTA)

                                    ' The net amount sits at row 59.9, 33 rows below the top
                                    ' slip's 26.9, and follows the same rules for zero and
                                    ' alignment.
                                    p.FontBold = True
                                    p.CurrentY = 59.9
                                    If Resultado_Liquido <> 0 Then
                                        total = Resultado_Liquido
                                    End If
                                    Posicao = InStr(Resultado_Liquido, ",")
                                    If Resultado_Liquido = 0 Then
                                        p.Print("0,00")
                                        p.CurrentX = p.ScaleWidth - 22
                                    Else
                                        If Posicao = 0 Then
                                            p.CurrentX = p.ScaleWidth - (18 + Len(CStr(Resultado_Liquido)) + 3)
                                        Else
                                            Dim TotalC = Len(total)
                                            Dim Acresc As Object
                                            Acresc = TotalC - Posicao
                                            If Acresc <> 1 Then
                                                Acresc = 0
                                            End If
                                            p.CurrentX = p.ScaleWidth - (18 + Acresc + Len(total))
                                        End If

                                        p.Print(FormatDecimal(Resultado_Liquido, 2))
                                    End If

                                    p.FontBold = False
                                    ' A zero social-security base falls back to the earnings
                                    ' total, as on the top slip.
                                    If Total_13 = 0 Then
                                        Total_13 = Total_Vencimentos
                                    End If
                                    ' The bases row at 61.9 uses the same six columns as the top
                                    ' slip's row 29.
                                    p.CurrentX = 8
                                    p.CurrentY = 61.9
                                    If Total_13 = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(Total_13, 2))
                                    End If
                                    ' BasePrev goes through total before FormatDecimal, unlike on
                                    ' the top slip, where it is passed directly.
                                    total = BasePrev
                                    p.CurrentX = 19
                                    p.CurrentY = 61.9
                                    If BasePrev = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                    total = Base_FGTS
                                    p.CurrentX = 36
                                    p.CurrentY = 61.9
                                    If Base_FGTS = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                    total = Valor_FGTS
                                    p.CurrentX = 50
                                    p.CurrentY = 61.9
                                    If Valor_FGTS = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                    ' The tax base printed here comes from this employee's
                                    ' VerificaItem_13 items only.
                                    total = Tot_base_IR
                                    p.CurrentX = 66
                                    p.CurrentY = 61.9
                                    If Tot_base_IR = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                    ' The last base column holds the PrevIRRF_13 value read from
                                    ' Horas.
                                    total = PrevIRRF_13
                                    p.CurrentX = 77
                                    p.CurrentY = 61.9
                                    If PrevIRRF_13 = 0 Then
                                        p.Print("0,00")
                                    Else
                                        p.Print(FormatDecimal(total, 2))
                                    End If

                                    ' This leaves cod_anterior different from cod_atual, which
                                    ' still holds the top slip's code, so the next record goes to
                                    ' the top half of a new sheet.
                                    cod_anterior = rec.Codigo

                                    ' Ends the sheet once its bottom slip is drawn; the next
                                    ' record starts a fresh sheet at the top-half rows.
                                    p.EndDoc()
60:
                                End If
' Target of GoTo fechar for an employee with no data. The record ends here without ending the
' sheet, so the next record can still use the top half.
fechar:
56:
                            End If
15:
                        Next

                        ' Ends a sheet that holds only a top slip, which happens when an odd
                        ' number of slips was printed.
                        p.EndDoc()

                    End If


                End If
            Next

        Catch ex As Exception
            ' The exception text is shown as is, and no further records or printers are handled
            ' after it.
            MsgBox(ex.Message)
            ' The document is ended only when a printer was matched before the error. Anything
            ' already drawn on the open sheet is sent to that printer.
            If impressoraAtual IsNot Nothing Then
                impressoraAtual.EndDoc()
            End If
        End Try
' Target of GoTo sair after a department error. It sits after End Try, so the jump leaves the Try
' block and skips every remaining record and printer without going through the Catch.
sair:
    End Function
End Class

Imports Business
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils
Imports System.Management
Imports System.Windows.Forms
Imports System.Data
Imports Stimulsoft.Report.Web
Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report.Components
Imports System.Drawing.Printing
Imports System.Windows
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.Data.OleDb
Imports System.Globalization
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Public Class ReciboPagamentoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one payslip block per record of the filtered list on the chosen matrix printer, two
    ''' blocks per sheet, using character-cell coordinates. Filters, ordering and the pension option
    ''' come from the form controls, and Ano and Mes select the month.
    ''' </summary>
    Public Function Matricial_BW()
        ' Every failure in a run lands in the single Catch at the end. That includes a failed
        ' query, a range box that ValorFiltroNumerico cannot parse, a month that MonthName
        ' rejects, or a printer error. The Catch shows the message and stops the run, so records
        ' after the failing one are not printed.
        Try
            ' Cleared first, so a selection from an earlier run only restricts this one if
            ' SelecaoFuncionariosMatricial sets it again. Left as Nothing, every record the query
            ' returns is printed.
            funcionariosSelecionados = Nothing

            ' Emptying the list here means that if the firm lookup or the filter building below
            ' throws, reciboList is left empty instead of still holding the previous run's
            ' records. A successful query later replaces it outright.
            reciboList.Clear()

            ' The firm record is read once per run. It feeds the header of both copies on every
            ' sheet, as well as the matrix font size and the TIPO_PREV value used further down.
            Dim dadosFirma As Firma = New FirmaBusiness().GetFirmaSemBrazao
            Dim Empresa As String
            Dim Endereco As String
            Dim Cidade As String
            Dim Complemento As String
            Dim Cep As String
            Dim Cnpj As String
            Empresa = dadosFirma.Nome
            Dim fonte As Integer
            ' This number is passed as the point size to every Font created in the method,
            ' whatever cpi the family name carries, so one firm setting scales all text on both
            ' copies.
            fonte = dadosFirma.TamanhoFonteMatricial

            ' A firm with no matrix font size stored (0) prints at 12.
            If fonte = 0 Then
                fonte = 12
            End If
            ' The address pieces are joined once here and printed unchanged on both copies. At
            ' print time Trim only strips the spaces around Cidade, so its leading hyphen stays:
            ' with a city "X" the printed line ends "- - X / SP".
            Endereco = "End.:  " + dadosFirma.Endereco + " - " + dadosFirma.Numero + " - " + dadosFirma.Bairro
            Cidade = " - " + dadosFirma.Cidade
            Complemento = "Compl.:  " + dadosFirma.Complemento
            ' CEP prints as its first five characters, a hyphen and the next three: "12345678"
            ' becomes "12345-678".
            Cep = Mid(dadosFirma.CEP, 1, 5) + "-" + Mid(dadosFirma.CEP, 6, 3)
            Cnpj = dadosFirma.CNPJ
            Dim VMatricula As String = ""
            Dim VFuncao As String = ""
            Dim Vsecao As String = ""
            Dim verificaBase As Object = New ReciboPagamentoBusiness().VerificaBASE(Ano, Mes)

            Dim secaoInicial As Object
            Dim secaoFinal As Object
            If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                secaoInicial = secaoInicialTextBox.Text
                secaoFinal = secaoFinalTextBox.Text

            End If
            ' Every fragment added below starts with AND or ORDER BY, so filtro holds a tail of
            ' SQL text rather than a complete clause, and it reaches VerificaOrdemSelecionada
            ' exactly as built here.
            Dim filtro As String = ""
            ' Only the first filled range is applied, in the order section, function, employee. A
            ' range counts as filled only when both its start and end boxes have text. With no
            ' range, only the ORDER BY for the chosen ordering is added.
            If numericaOrdemRadioButton.Checked = True Then
                ' In numeric order, the section range keeps rows whose A7.SECAO lies between the
                ' two values and sorts them by CHAPA, then OLRSECAO. Employees therefore come out
                ' by code, not grouped by section.
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    filtro = filtro & " and A7.SECAO >=" & ValorFiltroNumerico(secaoInicialTextBox.Text) & " and A7.SECAO <= " & ValorFiltroNumerico(secaoFinalTextBox.Text) & " ORDER BY A12.CHAPA, A7.OLRSECAO "
                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                    ' The function range tests CGFUNCAO for rows whose fxsal_fc_calc is null or 0,
                    ' and FuncaoComissao for rows where it is 1. This branch appends no ORDER BY.
                    filtro = filtro & " and ((A7.CGFUNCAO >= " & ValorFiltroNumerico(funcaoInicialTextBox.Text) & " and A7.CGFUNCAO <= " & ValorFiltroNumerico(funcaoFinalTextBox.Text) & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) Or (A7.FuncaoComissao >=" & ValorFiltroNumerico(funcaoInicialTextBox.Text) & " And A7.FuncaoComissao <= " & ValorFiltroNumerico(funcaoFinalTextBox.Text) & " And A7.fxsal_fc_calc = 1))"

                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                    ' In numeric order the employee range compares CHAPA against the parsed
                    ' numbers, so "5" to "12" covers codes 5 through 12 rather than a text range.
                    filtro = filtro & " and A12.CHAPA  >= " & ValorFiltroNumerico(funcionarioInicialTextBox.Text) & " and A12.CHAPA <= " & ValorFiltroNumerico(funcionarioFinalTextBox.Text) & " ORDER BY A12.CHAPA, A7.OLRSECAO "
                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then
                    filtro = filtro + " ORDER BY A12.CHAPA, A7.OLRSECAO "
                End If
            ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    secaoInicial = secaoInicialTextBox.Text
                    secaoFinal = secaoFinalTextBox.Text
                    ' This applies the same section bounds as numeric order, but sorts by name
                    ' across the whole range instead of grouping by section.
                    filtro = filtro & " AND A7.SECAO >= " & ValorFiltroNumerico(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & ValorFiltroNumerico(secaoFinalTextBox.Text) & " ORDER BY A9.NOME, A7.OLRSECAO "
                ElseIf funcaoInicialTextBox.Text <> "" And funcaoFinalTextBox.Text <> "" Then
                    ' This is the same text as the numeric-order function filter, also without an
                    ' ORDER BY, so choosing alphabetical order leaves a function range sorted the
                    ' same way.
                    filtro = filtro & " and ((A7.CGFUNCAO >= " & ValorFiltroNumerico(funcaoInicialTextBox.Text) & " and A7.CGFUNCAO <= " & ValorFiltroNumerico(funcaoFinalTextBox.Text) & " And (A7.fxsal_fc_calc IS NULL Or A7.fxsal_fc_calc = 0)) Or (A7.FuncaoComissao >=" & ValorFiltroNumerico(funcaoInicialTextBox.Text) & " And A7.FuncaoComissao <= " & ValorFiltroNumerico(funcaoFinalTextBox.Text) & " And A7.fxsal_fc_calc = 1))"
                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                    ' In alphabetical order the employee range is compared as text against names
                    ' taken from descricaoInicialTextBox and descricaoFinalTextBox. Quotes are
                    ' doubled so a name containing an apostrophe stays inside the SQL literal.
                    filtro = filtro & " AND A9.NOME >= '" & Replace(descricaoInicialTextBox.Text, "'", "''") & "' AND A9.NOME <= '" & Replace(descricaoFinalTextBox.Text, "'", "''") & "' ORDER BY A9.NOME, A7.OLRSECAO "
                ElseIf funcionarioInicialTextBox.Text = "" And secaoInicialTextBox.Text = "" Then
                    ' With no range at all, alphabetical order sorts every row by NOME, then
                    ' OLRSECAO.
                    filtro = filtro + " ORDER BY A9.NOME, A7.OLRSECAO "
                End If
            End If

            ' When ordering by section, numericaRadioButton and alfabeticaRadioButton pick the
            ' order inside each section: by CHAPA or by NOME.
            If secaoRadioButton.Checked = True Then
                ' A complete section range adds nothing when neither numericaRadioButton nor
                ' alfabeticaRadioButton is checked.
                If secaoInicialTextBox.Text <> "" And secaoFinalTextBox.Text <> "" Then
                    If numericaRadioButton.Checked = True Then
                        filtro = filtro & " AND A7.SECAO >= " & ValorFiltroNumerico(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & ValorFiltroNumerico(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A12.CHAPA, A7.OLRSECAO "
                    ElseIf alfabeticaRadioButton.Checked = True Then
                        filtro = filtro & " AND A7.SECAO >= " & ValorFiltroNumerico(secaoInicialTextBox.Text) & " AND A7.SECAO <= " & ValorFiltroNumerico(secaoFinalTextBox.Text) & " ORDER BY A7.SECAO, A9.NOME, A7.OLRSECAO "
                    End If
                ElseIf funcionarioInicialTextBox.Text <> "" And funcionarioFinalTextBox.Text <> "" Then
                    ' In section mode the employee range gets no inner order by CHAPA or NOME,
                    ' only SECAO then OLRSECAO, whichever of the two inner radio buttons is
                    ' checked.
                    filtro = filtro & " AND A12.CHAPA >= " & ValorFiltroNumerico(funcionarioInicialTextBox.Text) & " AND A12.CHAPA <= " & ValorFiltroNumerico(funcionarioFinalTextBox.Text) & " ORDER BY A7.SECAO, A7.OLRSECAO "
                End If
                ' The function boxes play no part in section mode. With only a function range
                ' filled, this block adds just an ORDER BY and the range is not applied.
                If secaoInicialTextBox.Text = "" And funcionarioInicialTextBox.Text = "" Then
                    If numericaRadioButton.Checked = True Then
                        filtro = filtro + " ORDER BY A7.SECAO, A7.OLRSECAO "
                    ElseIf alfabeticaRadioButton.Checked = True Then
                        filtro = filtro + " ORDER BY A7.SECAO, A9.NOME, A7.OLRSECAO "
                    End If
                End If
            End If

            ' The records come back already filtered and ordered by filtro, and the copies below
            ' are printed in that order.
            reciboList = New ReciboPagamentoBusiness().VerificaOrdemSelecionada(filtro, Ano, Mes)

            ' This is called only after the records are loaded, so whatever selection it stores in
            ' funcionariosSelecionados is applied to this query's result just below.
            SelecaoFuncionariosMatricial()
            If funcionariosSelecionados IsNot Nothing Then
                ' Keeps only records whose Codigo is in the operator's selection, in the order the
                ' query returned them.
                reciboList = reciboList.Where(Function(a) funcionariosSelecionados.Contains(a.Codigo)).ToList()

            End If

            ' Only the printer whose DeviceName equals the combo text is used. With no match, or
            ' an empty list, nothing is printed.
            For Each a In VB6.Printers
                ' Every printer in VB6.Printers is compared, and the copies go to the one whose
                ' DeviceName equals the combo text exactly.
                If a.DeviceName = impressoraComboBox.Text Then
                    Dim m As Printer = a
                    ' The count is taken after the selection filter, so a selection that keeps no
                    ' record prints nothing. Records skipped for PensaoJudicial are dropped only
                    ' inside the loop. A list made only of them still reaches the final EndDoc
                    ' without printing any copy.
                    If reciboList.Count > 0 Then

                        ' In vbCharacters every CurrentX/CurrentY unit is a fixed character cell,
                        ' 120 twips wide and 240 high, whatever the current font. The column and
                        ' line numbers below therefore stay put when the font changes between 7,
                        ' 8, 10, 12 and 17 cpi.
                        m.ScaleMode = PrinterObjectConstants.vbCharacters
                        ' System.Drawing.Font substitutes a default family when no font of the
                        ' given name is installed, so the run still prints when the Draft fonts
                        ' are missing, only in another face.
                        m.Font = New Font("Draft 10cpi", fonte)
                        m.PaperSize = 1

                        ' TIPO_PREV is read once for the firm. Together with each record's
                        ' VincRais, it only decides whether the two FGTS footer fields are
                        ' printed.
                        Dim TpPrev = dadosFirma.TIPO_PREV
                        ' codigoFuncionario and VFCK are declared outside the record loop because
                        ' they carry the state that pairs each upper copy with the next printed
                        ' record as its lower copy.
                        Dim codigoFuncionario = ""
                        Dim VFCK As String = ""
                        ' Vdigito is rebuilt for every copy from that record's own code and check
                        ' digit.
                        Dim Vdigito As String
                        For Each recibo As ReciboPagamento In reciboList
                            ' Records with PensaoJudicial = "S" are skipped unless pensaoCheckBox
                            ' is checked. Skipped records never touch codigoFuncionario or VFCK,
                            ' so they do not change which half the next record takes.
                            If recibo.PensaoJudicial = "S" And pensaoCheckBox.CheckState = CheckState.Unchecked Then
                                Continue For
                            End If
                            ' These totals are declared inside the loop, so every record starts
                            ' them at zero whichever half it prints on. They are summed only from
                            ' that record's visible items.
                            Dim ValorTotalVencimentos As Decimal = 0
                            Dim ValorTotalDescontos As Decimal = 0
                            Dim ValorTotalLiquido As Decimal = 0
                            Dim SalBase As Decimal = 0
                            Dim ValorTotalBaseINSS As Decimal = 0
                            Dim ValorTotalBaseIRRF As Decimal = 0
                            Dim ValorTotalBaseFGTS As Decimal = 0
                            Dim ValorTotalFGT As Decimal = 0
                            Dim MesAtual As String
                            Dim valorBase8InssMatricial As Decimal = 0
                            Dim mensagemCartao = ""
                            ' Seeds codigoFuncionario from the first printed record. Against the
                            ' empty VFCK that record then takes the upper copy, unless its code is
                            ' empty.
                            If codigoFuncionario = "" Then
                                codigoFuncionario = recibo.Codigo
                            End If
                            ' The half of the sheet is chosen by comparing codigoFuncionario with
                            ' VFCK. A mismatch prints the upper copy and sets both to this
                            ' record's code. A match prints the lower copy. After the lower copy,
                            ' codigoFuncionario holds that record's code while VFCK still holds
                            ' the upper copy's, so the next record goes to the upper half only if
                            ' those two codes differ.
                            If codigoFuncionario <> VFCK Then
                                ' With codes 10, 20, 30 in that order: 10 finds VFCK empty and
                                ' goes to the upper half. 20 finds codigoFuncionario 10 equal to
                                ' VFCK 10 and goes to the lower half. Then 30 finds
                                ' codigoFuncionario 20 against VFCK 10 and starts the next sheet
                                ' on the upper half.
                                VFCK = recibo.Codigo
                                codigoFuncionario = recibo.Codigo
                                ' The character scale is reapplied at the top of every sheet, so
                                ' the coordinates below are read in character cells on each page,
                                ' not only on the first.
                                m.ScaleMode = PrinterObjectConstants.vbCharacters
                                m.PaperSize = 1
                                m.CurrentX = 1.5
                                m.CurrentY = 0.5
                                ' The firm name prints in whatever font is current. On the first
                                ' sheet that is the Draft 10cpi set up above. After that it is the
                                ' Draft 10cpi footer font left by the previous lower copy.
                                m.Print(Empresa)
                                m.FontBold = False
                                m.CurrentX = 1.5
                                m.CurrentY = 2.0
                                m.Print(Endereco + " - " + Trim(Cidade) + " / SP")
                                m.CurrentX = 1.5
                                m.CurrentY = 3.0
                                m.Print(Complemento + " CEP:  " + Cep)

                                ' The code is left-padded with zeros to five characters and
                                ' followed by the check digit: code "42" with DIGITO "7" prints
                                ' "00042 - 7". Codes of five or more characters pass unchanged.
                                Vdigito = recibo.Codigo
                                While Len(Vdigito) < 5
                                    Vdigito = "0" + Vdigito
                                End While
                                Vdigito = Vdigito & " - " & recibo.DIGITO
                                m.ScaleMode = PrinterObjectConstants.vbCharacters
                                m.FontBold = True
                                ' The month label uses a bold 8cpi face, wider than the 10cpi
                                ' header text to its left.
                                Dim fonteNegrito As New Font("Draft 8cpi", fonte, FontStyle.Bold)
                                m.Font = fonteNegrito
                                m.CurrentY = 2.4
                                ' MonthName follows the current culture. The capitalised form is
                                ' only used for measuring, since the printed text is fully
                                ' upper-cased and has the same length.
                                MesAtual = MonthName(Mes)
                                MesAtual = MesAtual(0).ToString.ToUpper() & MesAtual.Substring(1, MesAtual.Length - 1)
                                Dim mesData As String = MesAtual & " / " & Ano
                                ' Right-aligns the month text with a 12-column margin: a label of
                                ' 11 characters starts at ScaleWidth - 23.
                                Dim espacoMsgData As Double = Len(mesData) + 12
                                m.CurrentX = m.ScaleWidth - espacoMsgData
                                m.Print(MesAtual.ToUpper() & " / " & Ano)

                                m.FontBold = False

                                ' The function line drops to the condensed 17cpi face before it is
                                ' measured and printed.
                                m.Font = New Font("Draft 17cpi", fonte)
                                Dim vFuncaoCodigo As String = recibo.CGFUNCAO
                                Dim vFuncaoNome As String = recibo.FUNCDESCR
                                Dim vFaixaSalarial As String = recibo.FaixaSalarial
                                Dim vFCSalario As String = recibo.SalarioFComissao
                                m.CurrentY = 3.8

                                ' mesData now holds the whole function line exactly as printed
                                ' below, so its length sets the start column. A 40-character line
                                ' starts at ScaleWidth - 41.3.
                                mesData = "FUNÇÃO:  " + vFuncaoCodigo + " - " + vFuncaoNome + "   FX. SAL:  " + vFaixaSalarial
                                ' The function line is right-aligned about 1.3 columns from the
                                ' edge. Its start moves left as the code, description and salary
                                ' band grow.
                                espacoMsgData = Len(mesData) + 1.3
                                m.CurrentX = m.ScaleWidth - espacoMsgData

                                m.Print("FUNÇÃO:  " + vFuncaoCodigo + " - " + vFuncaoNome + "   FX. SAL:  " + vFaixaSalarial)

                                m.Font = New Font("Draft 8cpi", fonte)
                                m.FontBold = True

                                m.FontBold = True
                                m.CurrentX = 3
                                m.CurrentY = 6.2
                                m.Print(Vdigito & "  " & recibo.NOME)
                                m.FontBold = False
                                m.Font = New Font("Draft 10cpi", fonte)
                                m.CurrentX = 55
                                m.CurrentY = 6.3
                                mesData = "SEÇÃO:  " + recibo.SECAO
                                ' The section is right-aligned with a 15-column margin, so the
                                ' CurrentX set just above is replaced.
                                espacoMsgData = Len(mesData) + 15
                                m.CurrentX = m.ScaleWidth - espacoMsgData
                                m.Print("SEÇÃO:  " & recibo.SECAO)
                                ' Each visible item takes one line from 9.2, so the fourteenth
                                ' lands on 22.2, the last line above the message at 23. The loop
                                ' itself sets no limit on the count.
                                Dim Lin2 = 9.2
                                ' consultaCalculoList is a form field reloaded here for every
                                ' copy, so it holds only the items of the record being printed
                                ' until the next copy replaces it.
                                consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculoMatricial_Matricial_BW(recibo.Codigo, Ano, Mes)
                                For Each itemCalculo In consultaCalculoList
                                    Dim codTab As String = itemCalculo.CODTAB
                                    Dim ocultoHoll As Boolean = itemCalculo.Ocultohollerith
                                    ' Hidden items are skipped before anything is accumulated.
                                    ' They count neither in the printed totals nor in the INSS,
                                    ' FGTS and IRRF bases.
                                    If ocultoHoll = True Then
                                        Continue For
                                    End If
                                    ' Each item row uses three fonts: the item number in 17cpi at
                                    ' column 1.5, the description in 12cpi at column 6, and the
                                    ' reference or hours at column 45.4 in the 12cpi face still
                                    ' current.
                                    m.Font = New Font("draft 17cpi", fonte)
                                    m.CurrentX = 1.5
                                    m.CurrentY = Lin2
                                    m.Print(itemCalculo.Item)

                                    m.Font = New Font("draft 12cpi", fonte)
                                    ' Print ends the line and moves CurrentY down, which is why
                                    ' CurrentY is set back to Lin2 before every field of the same
                                    ' row.
                                    m.CurrentX = 6
                                    m.CurrentY = Lin2
                                    m.Print(itemCalculo.Descricao)
                                    m.CurrentX = 45.4
                                    m.CurrentY = Lin2
                                    ' Both lookups run for every visible item of every copy, so
                                    ' each payslip costs two extra queries per item.
                                    Dim parcelasReferencias = New FuncionarioBusiness().VerificaParcelas(recibo.Codigo, itemCalculo.Item, recibo.Ano, recibo.Mes)
                                    Dim referenciaItem = New FuncionarioBusiness().VerificaReferenciaItem(recibo.Codigo, itemCalculo.Item, recibo.Ano, recibo.Mes, itemCalculo.CODTAB)
                                    Dim valorReferencias As Object = ""
                                    ' The installment count, as "QUANTIDADE/PARCELAS" (e.g.
                                    ' "3/10"), takes precedence. ReferenciaItem is only used when
                                    ' no installment record exists at all. An installment record
                                    ' with a missing quantity or count leaves the reference empty
                                    ' and falls through to the hours.
                                    If parcelasReferencias IsNot Nothing Then
                                        If IsNothing(parcelasReferencias.QUANTIDADE) = False And IsNothing(parcelasReferencias.PARCELAS) = False Then
                                            valorReferencias = parcelasReferencias.QUANTIDADE.ToString() & "/" & parcelasReferencias.PARCELAS.ToString()
                                        End If
                                    ElseIf referenciaItem IsNot Nothing Then
                                        If referenciaItem.ReferenciaItem <> "" Then
                                            valorReferencias = referenciaItem.ReferenciaItem
                                        End If
                                    End If
                                    ' Any reference text replaces the hours entirely. Hours print
                                    ' only when neither an installment record nor a reference
                                    ' supplied text.
                                    If valorReferencias <> "" Then
                                        m.Print(valorReferencias)
                                        valorReferencias = ""
                                    Else
                                        ' Horas that compares equal to zero, including text that
                                        ' converts to zero, prints "0" and skips the trimming
                                        ' below.
                                        If itemCalculo.Horas = 0 Then
                                            m.Print("0")
                                        Else


                                            If itemCalculo.Horas = "0,0000" Or itemCalculo.Horas = "0" Then
                                                itemCalculo.Horas = Nothing
                                            Else
                                                ' Hours keep at most one decimal, cut rather than
                                                ' rounded. "8,5000" prints "8,5", "220,7500" prints
                                                ' "220,7" and "8,0000" prints "8", and so does "8".
                                                Dim ress
                                                ress = Split(itemCalculo.Horas, ",")
                                                ' Rfrl is the decimal part read as an integer.
                                                ' "8,0000" gives 0 and drops the decimals. "8,0500"
                                                ' gives 500 and is cut to "8,0".
                                                Dim Rfrl = If(UBound(ress) > 0, CInt(ress(1)), 0)

                                                If Rfrl <> "0" Then
                                                    Dim Vlf As Integer

                                                    Vlf = InStr(itemCalculo.Horas, ",")
                                                    Vlf = Vlf + 1

                                                    ' Vlf is the comma position plus one, so Mid keeps
                                                    ' the integer digits, the comma and one decimal
                                                    ' digit. For "220,7500" the comma is at 4, Mid takes
                                                    ' 5 characters and gives "220,7". The cut text is
                                                    ' written back onto the item itself.
                                                    itemCalculo.Horas = Mid(itemCalculo.Horas, 1, Vlf)
                                                    itemCalculo.Horas = itemCalculo.Horas
                                                Else
                                                    itemCalculo.Horas = ress(0)
                                                End If

                                            End If
                                            m.Print(itemCalculo.Horas)
                                        End If
                                    End If
                                    ' valorBase8InssMatricial is never changed from 0 in this
                                    ' method, so SalBase only takes the value of an item numbered
                                    ' 0.
                                    If itemCalculo.Item = valorBase8InssMatricial Then
                                        SalBase = itemCalculo.Valor
                                    End If
                                    ' Item codes below 500 are earnings and print in the value
                                    ' column 31 columns from the right. Codes of 500 and above are
                                    ' deductions and print 15 columns from the right. The sign of
                                    ' the value plays no part in this.
                                    If itemCalculo.Item < 500 Then
                                        m.CurrentY = Lin2
                                        ' The start column depends only on the integer digits of
                                        ' the raw value, as if it always had two decimals. "1234",
                                        ' "1234,5" and "1234,56" all start at ScaleWidth - 38. One
                                        ' decimal digit gets one extra column for the digit the
                                        ' formatted text gains. Two decimals need no shift. A
                                        ' value with no comma is treated as three characters
                                        ' short.
                                        Dim vapoc = InStr(itemCalculo.Valor, ",")
                                        If vapoc = 0 Then
                                            m.CurrentX = m.ScaleWidth - (31 + Len(itemCalculo.Valor) + 3)
                                        Else
                                            Dim vsofset = Len(itemCalculo.Valor)
                                            Dim vespacodesloc = vsofset - vapoc
                                            If vespacodesloc <> 1 Then
                                                vespacodesloc = 0
                                            End If
                                            m.CurrentX = m.ScaleWidth - (31 + vespacodesloc + Len(itemCalculo.Valor))
                                        End If
                                        m.Print(FormatDecimal(itemCalculo.Valor, 2))

                                        ' Adding CDbl(itemCalculo.Valor) makes the sum a Double,
                                        ' which is converted back to Decimal on assignment, so
                                        ' each step of the running total goes through Double
                                        ' arithmetic.
                                        ValorTotalVencimentos = ValorTotalVencimentos + CDbl(itemCalculo.Valor)
                                        ' Items of tables 14 and 11 are left out of all three
                                        ' bases but still count in the earnings or deductions
                                        ' total.
                                        If codTab <> "14" And codTab <> "11" Then
                                            If itemCalculo.INCINSS = "S" Then
                                                ' Each flagged item adds the same Valor text that
                                                ' was printed above. A flag other than "S" leaves
                                                ' the item out of that base.
                                                ValorTotalBaseINSS = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseINSS)

                                            End If
                                            If itemCalculo.INCFGTS = "S" Then
                                                ValorTotalBaseFGTS = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseFGTS)

                                            End If
                                            If itemCalculo.INCIRRF = "S" Then
                                                ValorTotalBaseIRRF = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseIRRF)

                                            End If
                                        End If
                                    Else
                                        m.CurrentY = Lin2
                                        Dim vapoc = InStr(itemCalculo.Valor, ",")
                                        If vapoc = 0 Then
                                            ' Deductions align 15 columns from the right by the
                                            ' same rule: "1234,56" starts at ScaleWidth - 22, and
                                            ' "1234,5" at ScaleWidth - 22 as well.
                                            m.CurrentX = m.ScaleWidth - (15 + Len(itemCalculo.Valor) + 3)
                                        Else
                                            Dim vsofset = Len(itemCalculo.Valor)
                                            Dim vespacodesloc = vsofset - vapoc
                                            If vespacodesloc <> 1 Then
                                                vespacodesloc = 0
                                            End If
                                            m.CurrentX = m.ScaleWidth - (15 + vespacodesloc + Len(itemCalculo.Valor))
                                        End If
                                        m.Print(FormatDecimal(itemCalculo.Valor, 2))

                                        ' Deductions are summed as they stand and subtracted once
                                        ' at the end, so a deduction of 450,00 lowers net pay by
                                        ' 450,00.
                                        ValorTotalDescontos = ValorTotalDescontos + CDbl(itemCalculo.Valor)
                                        ' A deduction flagged for a base is added to that base
                                        ' just as an earning is.
                                        If codTab <> "14" And codTab <> "11" Then
                                            If itemCalculo.INCINSS = "S" Then
                                                ValorTotalBaseINSS = CDec(itemCalculo.Valor) + CDec(ValorTotalBaseINSS)

                                            End If
                                            If itemCalculo.INCFGTS = "S" Then
                                                ValorTotalBaseFGTS = CDec(itemCalculo.Valor) + CDec(ValorTotalBaseFGTS)

                                            End If
                                            If itemCalculo.INCIRRF = "S" Then
                                                ValorTotalBaseIRRF = CDec(itemCalculo.Valor) + CDec(ValorTotalBaseIRRF)

                                            End If
                                        End If
                                    End If
                                    ' Lin2 advances only for visible items, so hidden items leave
                                    ' no blank row between printed ones.
                                    Lin2 = Lin2 + 1
                                Next
                                ' Net pay is earnings minus deductions of the visible items only,
                                ' e.g. 3000,00 - 450,00 = 2550,00.
                                ValorTotalLiquido = ValorTotalVencimentos - ValorTotalDescontos
                                m.Font = New Font("Draft 10cpi", fonte)
                                ' The FGTS deposit is 8% of the FGTS base: a base of 2500,00 gives
                                ' 200,00.
                                ValorTotalFGT = (ValorTotalBaseFGTS * 8) / 100
                                'imprime o total dos vencimentos
                                m.CurrentX = 54
                                ' Column 54 is used only when the earnings total is zero. Any
                                ' other total recomputes CurrentX from the right edge with a
                                ' 33-column margin, two more than the item earnings column.
                                m.CurrentY = 23.4
                                If ValorTotalVencimentos = 0 Then
                                    m.Print("0,00")
                                Else
                                    ' InStr converts the Decimal total to text in the current
                                    ' culture before looking for the comma, so the offset follows
                                    ' that text, not the formatted output.
                                    Dim vapoc = InStr(ValorTotalVencimentos, ",")
                                    If vapoc = 0 Then
                                        m.CurrentX = m.ScaleWidth - (33 + Len(ValorTotalVencimentos) + 3)
                                    Else
                                        Dim vsofset = Len(ValorTotalVencimentos)
                                        Dim vespacodesloc = vsofset - vapoc
                                        If vespacodesloc <> 1 Then
                                            vespacodesloc = 0
                                        End If
                                        m.CurrentX = m.ScaleWidth - (33 + vespacodesloc + Len(ValorTotalVencimentos))
                                    End If
                                    m.Print(FormatDecimal(ValorTotalVencimentos, 2))

                                End If

                                'imprime o total dos descontos
                                m.CurrentX = 72
                                m.CurrentY = 23.4
                                Dim ss11 As String = ValorTotalDescontos
                                ' InStr and the String conversion format the total with the
                                ' current culture. The alignment expects a comma decimal
                                ' separator; with any other, vao is 0 and the no-comma offset is
                                ' used.
                                Dim vao = InStr(ValorTotalDescontos, ",")
                                ' A zero deductions total leaves the field blank, while the other
                                ' totals print "0,00".
                                If ValorTotalDescontos = 0 Then

                                Else
                                    If vao = 0 Then
                                        ' The deductions total uses a 16-column margin, one column
                                        ' more than the deduction items above it.
                                        m.CurrentX = m.ScaleWidth - (16 + Len(ss11) + 3)
                                    Else
                                        Dim vsofset = Len(ss11)
                                        Dim vespacodesloc = vsofset - vao
                                        If vespacodesloc <> 1 Then
                                            vespacodesloc = 0
                                        End If
                                        m.CurrentX = m.ScaleWidth - (16 + vespacodesloc + Len(ss11))
                                    End If
                                    m.Print(FormatDecimal(ValorTotalDescontos, 2))

                                End If
                                'impressao da mensagem

                                m.Font = New Font("DRAFT 12CPI", fonte)
                                m.CurrentX = 3
                                m.CurrentY = 23
                                Dim Vmens2 = BuscaMensagem(recibo.Codigo)
                                m.Print("*  " & Vmens2 & "  *")
                                mensagemCartao = Vmens2

                                m.CurrentX = 3
                                m.CurrentY = 24.5
                                ' The bank account line prints in the 12cpi face still current
                                ' from the message, one and a half lines below it.
                                m.Print("CONTA BANCÁRIA:  " & recibo.NROCONTA)
                                'imprime o Liquido

                                m.Font = New Font("Draft 7cpi", fonte)
                                m.FontBold = True

                                m.CurrentY = 25
                                ss11 = ValorTotalLiquido
                                vao = InStr(ValorTotalLiquido, ",")
                                If ValorTotalLiquido = 0 Then
                                    ' For zero, ScaleWidth - 18 is the column where a
                                    ' four-character amount such as "0,00" would start under the
                                    ' 14-column rule (14 + 4).
                                    m.CurrentX = m.ScaleWidth - (18)
                                    m.Print("0,00")
                                Else
                                    If vao = 0 Then
                                        ' A negative net keeps its sign in the length. "-150,5"
                                        ' starts at ScaleWidth - 21, one column left of where
                                        ' "150,5" starts at ScaleWidth - 20.
                                        m.CurrentX = m.ScaleWidth - (14 + Len(ValorTotalLiquido) + 3)
                                    Else
                                        Dim L11 = Len(ss11)
                                        Dim vsofset = L11
                                        Dim vespacodesloc = vsofset - vao
                                        If vespacodesloc <> 1 Then
                                            vespacodesloc = 0
                                        End If
                                        m.CurrentX = m.ScaleWidth - (14 + vespacodesloc + Len(ss11))
                                    End If
                                    m.Print(FormatDecimal(ValorTotalLiquido, 2))
                                End If

                                'impressao dos Valores do rodape

                                m.Font = New Font("Draft 10cpi", fonte)

                                m.FontBold = False
                                ' With no such item, the base salary field shows the earnings
                                ' total, e.g. 3000,00 of earnings prints 3000,00 there.
                                If SalBase = 0 Then
                                    SalBase = ValorTotalVencimentos
                                End If
                                m.CurrentX = 10
                                m.CurrentY = 27.8
                                If SalBase = 0 Then
                                    m.Print("0,00")
                                Else
                                    m.Print(FormatDecimal(SalBase, 2))

                                End If
                                m.CurrentX = 23
                                m.CurrentY = 27.8
                                If ValorTotalBaseINSS = 0 Then
                                    m.Print("0,00")

                                Else
                                    m.Print(FormatDecimal(ValorTotalBaseINSS, 2))

                                End If
                                ' Both FGTS fields stay blank when VincRais is 30 or TIPO_PREV is
                                ' "P". The INSS and IRRF bases print in every case.
                                If recibo.VincRais <> 30 And TpPrev <> "P" Then
                                    ' Column 36 holds the FGTS base and column 49 the 8% deposit.
                                    ' When this test fails, both columns are left blank while the
                                    ' INSS and IRRF fields still print.
                                    m.CurrentX = 36
                                    m.CurrentY = 27.8
                                    If ValorTotalBaseFGTS = 0 Then
                                        m.Print("0,00")
                                    Else
                                        m.Print(FormatDecimal(ValorTotalBaseFGTS, 2))

                                    End If
                                    m.CurrentX = 49
                                    m.CurrentY = 27.8
                                    If ValorTotalFGT = 0 Then
                                        m.Print("0,00")
                                    Else
                                        m.Print(FormatDecimal(ValorTotalFGT, 2))

                                    End If
                                End If
                                ' The IRRF base sits in the last footer column and prints whatever
                                ' the FGTS test decided.
                                m.CurrentX = 62
                                m.CurrentY = 27.8
                                If ValorTotalBaseIRRF = 0 Then
                                    m.Print("0,00")

                                Else
                                    m.Print(FormatDecimal(ValorTotalBaseIRRF, 2))
                                End If

                            Else

                                ValorTotalVencimentos = 0
                                ValorTotalDescontos = 0
                                ValorTotalLiquido = 0
                                SalBase = 0
                                ValorTotalBaseINSS = 0
                                ValorTotalBaseIRRF = 0
                                ValorTotalBaseFGTS = 0
                                ValorTotalFGT = 0
                                mensagemCartao = ""

                                ' The lower copy reapplies the character scale but not PaperSize,
                                ' which keeps the value set for the upper copy on the same sheet.
                                m.ScaleMode = PrinterObjectConstants.vbCharacters
                                m.CurrentX = 1.5
                                ' The lower copy repeats the upper layout 33 lines further down:
                                ' 0.5 → 33.5, 9.2 → 42.2, 23.4 → 56.4, 27.8 → 60.8. A coordinate
                                ' moved in one copy has to move in the other.
                                m.CurrentY = 33.5
                                m.Print(Empresa)
                                m.CurrentX = 1.5
                                m.CurrentY = 34.5
                                m.Print(Endereco + " - " + Trim(Cidade) + " / SP")
                                m.CurrentX = 1.5
                                m.CurrentY = 36
                                m.Print(Complemento + "  CEP:  " + Cep)
                                Vdigito = recibo.Codigo
                                While Len(Vdigito) < 5
                                    Vdigito = "0" + Vdigito
                                End While

                                Vdigito = Vdigito & " - " & recibo.DIGITO

                                m.FontBold = True
                                m.Font = New Font("Draft 8cpi", fonte, FontStyle.Bold)
                                ' At 35.5 the month label sits between the address at 34.5 and the
                                ' complement at 36.
                                m.CurrentY = 35.5
                                MesAtual = MonthName(Mes)
                                MesAtual = MesAtual(0).ToString.ToUpper() & MesAtual.Substring(1, MesAtual.Length - 1)
                                Dim mesData As String = MesAtual & " / " & Ano
                                Dim espacoMsgData As Double = Len(mesData) + 12
                                m.CurrentX = m.ScaleWidth - espacoMsgData
                                m.Print(MesAtual.ToUpper() & " / " & Ano)


                                Dim vFuncaoCodigo As String = recibo.CGFUNCAO
                                Dim vFuncaoNome As String = recibo.FUNCDESCR
                                Dim vFaixaSalarial As String = recibo.FaixaSalarial
                                Dim vFCSalario As String = recibo.SalarioFComissao
                                m.FontBold = False
                                m.Font = New Font("Draft 17cpi", fonte)
                                m.CurrentY = 36.9

                                mesData = "FUNÇÃO:  " + vFuncaoCodigo + " - " + vFuncaoNome + "   FX. SAL:  " + vFaixaSalarial
                                ' Here the function line's right margin is 1.4 columns, a tenth of
                                ' a column more than in the upper copy.
                                espacoMsgData = Len(mesData) + 1.4
                                m.CurrentX = m.ScaleWidth - espacoMsgData

                                m.Print("FUNÇÃO:   " + vFuncaoCodigo + " - " + vFuncaoNome + "   FX. SAL:  " + vFaixaSalarial)
                                m.Font = New Font("Draft 8cpi", fonte)
                                m.FontBold = True
                                m.CurrentX = 3
                                m.CurrentY = 39.2
                                m.Print(Vdigito & "  " & recibo.NOME)
                                m.FontBold = False
                                m.Font = New Font("Draft 10cpi", fonte)
                                m.CurrentX = 55
                                m.CurrentY = 39.3
                                mesData = "SEÇÃO:  " + recibo.SECAO
                                espacoMsgData = Len(mesData) + 15
                                m.CurrentX = m.ScaleWidth - espacoMsgData
                                m.Print("SEÇÃO:   " & recibo.SECAO)
                                ' The lower item rows start at 42.2, so a fourteenth visible item
                                ' lands on 55.2, just above the message at 56.
                                Dim Lin2 = 42.2
                                ' The items are queried again for the lower record, replacing the
                                ' upper copy's list in consultaCalculoList.
                                consultaCalculoList = New ReciboPagamentoBusiness().VerificaItemCalculoMatricial_Matricial_BW(recibo.Codigo, Ano, Mes)
                                For Each itemCalculo In consultaCalculoList
                                    Dim codTab As String = itemCalculo.CODTAB
                                    Dim ocultoHoll As Boolean = itemCalculo.Ocultohollerith
                                    If ocultoHoll = True Then
                                        Continue For
                                    End If
                                    m.Font = New Font("draft 17cpi", fonte)
                                    ' The lower copy prints the item number at column 1.6, a tenth
                                    ' of a column right of the upper copy.
                                    m.CurrentX = 1.6
                                    m.CurrentY = Lin2
                                    m.Print(itemCalculo.Item)


                                    m.Font = New Font("draft 12cpi", fonte)
                                    m.CurrentX = 6
                                    m.CurrentY = Lin2
                                    m.Print(itemCalculo.Descricao)

                                    m.CurrentX = 45.4
                                    m.CurrentY = Lin2
                                    Dim parcelasReferencias = New FuncionarioBusiness().VerificaParcelas(recibo.Codigo, itemCalculo.Item, recibo.Ano, recibo.Mes)
                                    Dim referenciaItem = New FuncionarioBusiness().VerificaReferenciaItem(recibo.Codigo, itemCalculo.Item, recibo.Ano, recibo.Mes, itemCalculo.CODTAB)
                                    Dim valorReferencias As Object = ""
                                    If parcelasReferencias IsNot Nothing Then
                                        If IsNothing(parcelasReferencias.QUANTIDADE) = False And IsNothing(parcelasReferencias.PARCELAS) = False Then
                                            valorReferencias = parcelasReferencias.QUANTIDADE.ToString() & "/" & parcelasReferencias.PARCELAS.ToString()
                                        End If
                                    ElseIf referenciaItem IsNot Nothing Then
                                        If referenciaItem.ReferenciaItem <> "" Then
                                            valorReferencias = referenciaItem.ReferenciaItem
                                        End If
                                    End If
                                    If valorReferencias <> "" Then
                                        m.Print(valorReferencias)
                                        valorReferencias = ""
                                    Else
                                        If itemCalculo.Horas = 0 Then
                                            m.Print("0")
                                        Else


                                            If itemCalculo.Horas = "0,0000" Or itemCalculo.Horas = "0" Then
                                                itemCalculo.Horas = Nothing
                                            Else
                                                Dim ress
                                                ress = Split(itemCalculo.Horas, ",")
                                                Dim Rfrl = If(UBound(ress) > 0, CInt(ress(1)), 0)

                                                If Rfrl <> "0" Then
                                                    Dim Vlf As Integer

                                                    Vlf = InStr(itemCalculo.Horas, ",")
                                                    Vlf = Vlf + 1

                                                    itemCalculo.Horas = Mid(itemCalculo.Horas, 1, Vlf)
                                                    itemCalculo.Horas = itemCalculo.Horas
                                                Else
                                                    itemCalculo.Horas = ress(0)
                                                End If

                                            End If
                                            m.Print(itemCalculo.Horas)
                                        End If
                                    End If

                                    If itemCalculo.Item = valorBase8InssMatricial Then
                                        SalBase = itemCalculo.Valor
                                    End If
                                    ' Same alignment rule and column split as the upper copy.
                                    If itemCalculo.Item < 500 Then
                                        m.CurrentY = Lin2
                                        Dim vapoc = InStr(itemCalculo.Valor, ",")
                                        If vapoc = 0 Then
                                            m.CurrentX = m.ScaleWidth - (31 + Len(itemCalculo.Valor) + 3)
                                        Else
                                            Dim vsofset = Len(itemCalculo.Valor)
                                            Dim vespacodesloc = vsofset - vapoc
                                            If vespacodesloc <> 1 Then
                                                vespacodesloc = 0
                                            End If
                                            m.CurrentX = m.ScaleWidth - (31 + vespacodesloc + Len(itemCalculo.Valor))
                                        End If
                                        m.Print(FormatDecimal(itemCalculo.Valor, 2))
                                        ' As in the upper copy, the running totals go through
                                        ' Double before being stored back as Decimal.
                                        ValorTotalVencimentos = ValorTotalVencimentos + CDbl(itemCalculo.Valor)
                                        If codTab <> "14" And codTab <> "11" Then
                                            If itemCalculo.INCINSS = "S" Then
                                                ValorTotalBaseINSS = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseINSS)

                                            End If
                                            If itemCalculo.INCFGTS = "S" Then
                                                ValorTotalBaseFGTS = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseFGTS)

                                            End If
                                            If itemCalculo.INCIRRF = "S" Then
                                                ValorTotalBaseIRRF = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseIRRF)

                                            End If
                                        End If
                                    Else
                                        m.CurrentY = Lin2
                                        Dim vapoc = InStr(itemCalculo.Valor, ",")
                                        If vapoc = 0 Then
                                            m.CurrentX = m.ScaleWidth - (15 + Len(itemCalculo.Valor) + 3)
                                        Else
                                            Dim vsofset = Len(itemCalculo.Valor)
                                            Dim vespacodesloc = vsofset - vapoc
                                            If vespacodesloc <> 1 Then
                                                vespacodesloc = 0
                                            End If
                                            m.CurrentX = m.ScaleWidth - (15 + vespacodesloc + Len(itemCalculo.Valor))
                                        End If
                                        m.Print(FormatDecimal(itemCalculo.Valor, 2))
                                        ValorTotalDescontos = ValorTotalDescontos + CDbl(itemCalculo.Valor)
                                        If codTab <> "14" And codTab <> "11" Then
                                            If itemCalculo.INCINSS = "S" Then
                                                ValorTotalBaseINSS = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseINSS)

                                            End If
                                            If itemCalculo.INCFGTS = "S" Then
                                                ValorTotalBaseFGTS = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseFGTS)

                                            End If
                                            If itemCalculo.INCIRRF = "S" Then
                                                ValorTotalBaseIRRF = CDec(itemCalculo.Valor) + CDbl(ValorTotalBaseIRRF)

                                            End If
                                        End If
                                    End If
                                    Lin2 = Lin2 + 1
                                Next
                                ValorTotalLiquido = ValorTotalVencimentos - ValorTotalDescontos
                                m.Font = New Font("Draft 10cpi", fonte)
                                ValorTotalFGT = (ValorTotalBaseFGTS * 8) / 100
                                'imprime o total dos vencimentos
                                m.CurrentX = 54
                                m.CurrentY = 56.4
                                If ValorTotalVencimentos = 0 Then
                                    m.Print("0,00")
                                Else
                                    Dim vapoc = InStr(ValorTotalVencimentos, ",")
                                    If vapoc = 0 Then
                                        ' The lower copy's earnings total uses a 32-column margin,
                                        ' so it lands one column right of the upper copy's, which
                                        ' uses 33.
                                        m.CurrentX = m.ScaleWidth - (32 + Len(ValorTotalVencimentos) + 3)
                                    Else
                                        Dim vsofset = Len(ValorTotalVencimentos)
                                        Dim vespacodesloc = vsofset - vapoc
                                        If vespacodesloc <> 1 Then
                                            vespacodesloc = 0
                                        End If
                                        m.CurrentX = m.ScaleWidth - (32 + vespacodesloc + Len(ValorTotalVencimentos))
                                    End If
                                    m.Print(FormatDecimal(ValorTotalVencimentos, 2))

                                End If

                                'imprime o total dos descontos
                                m.CurrentX = 72
                                m.CurrentY = 56.4
                                Dim ss11 As String = ValorTotalDescontos
                                Dim vao = InStr(ValorTotalDescontos, ",")
                                If ValorTotalDescontos = 0 Then

                                Else
                                    If vao = 0 Then
                                        ' The deductions total keeps the same 16-column margin as
                                        ' the upper copy.
                                        m.CurrentX = m.ScaleWidth - (16 + Len(ss11) + 3)
                                    Else
                                        Dim vsofset = Len(ss11)
                                        Dim vespacodesloc = vsofset - vao
                                        If vespacodesloc <> 1 Then
                                            vespacodesloc = 0
                                        End If
                                        m.CurrentX = m.ScaleWidth - (16 + vespacodesloc + Len(ss11))
                                    End If
                                    m.Print(FormatDecimal(ValorTotalDescontos, 2))
                                End If
                                'impressao da mensagem

                                m.Font = New Font("DRAFT 12CPI", fonte)
                                m.CurrentX = 3
                                m.CurrentY = 56
                                ' The message is fetched again with this record's code, so each
                                ' copy shows the message of its own employee.
                                Dim Vmens2 = BuscaMensagem(recibo.Codigo)
                                m.Print("*  " & Vmens2 & "  *")
                                ' Unlike the upper copy, the bank account line here switches back
                                ' to 10cpi before printing.
                                m.Font = New Font("DRAFT 10CPI", fonte)
                                m.CurrentX = 3
                                m.CurrentY = 57.5
                                m.Print("CONTA BANCÁRIA:  " & recibo.NROCONTA)

                                'imprime o Liquido

                                m.Font = New Font("Draft 7cpi", fonte)
                                m.FontBold = True

                                m.CurrentY = 58
                                ss11 = ValorTotalLiquido
                                vao = InStr(ValorTotalLiquido, ",")
                                If ValorTotalLiquido = 0 Then
                                    m.CurrentX = m.ScaleWidth - (18)
                                    m.Print("0,00")
                                Else
                                    If vao = 0 Then
                                        m.CurrentX = m.ScaleWidth - (14 + Len(ValorTotalLiquido) + 3)
                                    Else
                                        Dim L11 = Len(ss11)
                                        Dim vsofset = L11
                                        Dim vespacodesloc = vsofset - vao
                                        If vespacodesloc <> 1 Then
                                            vespacodesloc = 0
                                        End If
                                        m.CurrentX = m.ScaleWidth - (14 + vespacodesloc + Len(ss11))
                                    End If
                                    m.Print(FormatDecimal(ValorTotalLiquido, 2))
                                End If

                                'impressao dos Valores do rodape

                                m.Font = New Font("Draft 10cpi", fonte)

                                m.FontBold = False
                                If SalBase = 0 Then
                                    SalBase = ValorTotalVencimentos
                                End If
                                m.CurrentX = 10
                                ' The lower footer sits at 60.8 and reuses the upper footer
                                ' columns 10, 23, 36, 49 and 62.
                                m.CurrentY = 60.8
                                If SalBase = 0 Then
                                    m.Print("0,00")
                                Else
                                    m.Print(FormatDecimal(SalBase, 2))

                                End If
                                m.CurrentX = 23
                                m.CurrentY = 60.8
                                If ValorTotalBaseINSS = 0 Then
                                    m.Print("0,00")

                                Else
                                    m.Print(FormatDecimal(ValorTotalBaseINSS, 2))

                                End If
                                If recibo.VincRais <> 30 And TpPrev <> "P" Then
                                    m.CurrentX = 36
                                    m.CurrentY = 60.8
                                    If ValorTotalBaseFGTS = 0 Then
                                        m.Print("0,00")
                                    Else
                                        m.Print(FormatDecimal(ValorTotalBaseFGTS, 2))

                                    End If
                                    m.CurrentX = 49
                                    m.CurrentY = 60.8
                                    If ValorTotalFGT = 0 Then
                                        m.Print("0,00")
                                    Else
                                        m.Print(FormatDecimal(ValorTotalFGT, 2))

                                    End If
                                End If
                                m.CurrentX = 62
                                m.CurrentY = 60.8
                                If ValorTotalBaseIRRF = 0 Then
                                    m.Print("0,00")

                                Else
                                    m.Print(FormatDecimal(ValorTotalBaseIRRF, 2))
                                End If

                                ' This code is what the next record compares against VFCK, which
                                ' still holds the upper copy's code, to decide whether it starts a
                                ' new sheet.
                                codigoFuncionario = recibo.Codigo


                                ' Ending the document after the lower copy sends the sheet with
                                ' both copies before the next upper copy is drawn.
                                m.EndDoc()


                            End If


                        Next

                        ' Sends whatever is still pending when the list ends, such as an upper
                        ' copy that no lower copy followed.
                        m.EndDoc()

                    End If

                End If

            Next

        Catch ex As Exception
            ' Only the exception message is shown. Sheets already ended with EndDoc are not
            ' withdrawn, so a run that fails midway leaves the sheets printed up to that point.
            MsgBox(ex.Message)
        End Try



    End Function

    ''' <summary>
    ''' Returns the number rewritten in invariant form for the SQL filter: " 007 " gives "7" and
    ''' "-12.50" gives "-12.50". Only a point is accepted as the decimal separator, with no grouping
    ''' or exponent, so "1,5" or "abc" throws FormatException.
    ''' </summary>
    Private Function ValorFiltroNumerico(ByVal texto As String) As String
        ' Parsing and re-rendering means filtro receives Decimal's invariant text, never the box
        ' text as typed. A box holding only spaces passes the callers' <> "" checks and then
        ' throws FormatException here, and a number too large for Decimal throws
        ' OverflowException.
        Return Decimal.Parse(texto, NumberStyles.AllowLeadingWhite Or NumberStyles.AllowTrailingWhite Or NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function
End Class

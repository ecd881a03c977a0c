' Computes one payroll item's Total and Horas for an employee on the calculation form. The method
' is chosen from Item.Lancamento and Item.Geral ("V", then "H" with "V" or "D", then "F" with "D"
' or "V") and from the form's TipoCalc ("REC", "D" or other). Hours and values come from the
' termination, Lancamento13, monthly or fixed entry lists. They are combined with form-level state
' such as Base, HRAS, HMOVTO, TRABALHOU, DiasAfast and mesesProporcional13, and prorated as days
' over 30 or months over 12. Most paths leave their figures in the shared Total and Horas fields
' and then call Grava12, often followed by ROTINA_PENSAO, so both fields must be final before each
' such call. The result is True on every path except a fixed "F"/"D" item whose employee function
' cannot be found.
Imports Business

Partial Public Class CalculoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' basecal defaults to 0, which means the base is worked out here; a positive value is taken as
    ''' Base as it stands. The result is a Boolean returned as Object.
    ''' </summary>
    Public Function OUTRAS_CLASSI(ByVal funcionarioAtual As Funcionario, ByVal itemAtual As Item, Optional ByVal basecal As Decimal? = 0) As Object
        Dim Funcionario As Funcionario = funcionarioAtual
        Dim Item As Item = itemAtual
        Dim rubricaCod As String
        Dim codigo As String
        Dim mmov As Integer
        Dim classe As String
        Dim tipo As String
        Dim HTOTAL As Decimal?
        Dim VTOTAL As Decimal?
        Dim dircalculo As String

        If Item.Codigo = 92 Or Item.Codigo = 468 Then
            dircalculo = "ashd"
        End If

        ' A Nothing basecal makes this comparison Nothing, which If treats as False, so Nothing
        ' behaves like 0 and the base is computed.
        If basecal > 0 Then
            Base = basecal
        Else
            ' Items flagged BaseAnterior = 1 and items whose CodigoTabela is "44" both take the
            ' BASE_DE_CALCULO_anterior route. Every other item uses BASE_DE_CALCULO.
            If Item.BaseAnterior = 1 Then
                BASE_DE_CALCULO_anterior(Funcionario, Item)
            ElseIf Item.CodigoTabela = "44" Then
                BASE_DE_CALCULO_anterior(Funcionario, Item)
            Else
                BASE_DE_CALCULO(Funcionario, Item)
            End If
        End If

        ' In a termination run, a Base still at zero is taken from BASE_DE_CALCULOResc, but only
        ' when gbtela is empty.
        If TipoCalc = "REC" And Base = 0 And gbtela = "" Then
            Base = BASE_DE_CALCULOResc(Funcionario, Item, Nothing, Nothing, Nothing)
        End If


        ' This rewrites CodigoTabela on the Item object itself. Every later test of CodigoTabela
        ' in this call, and of rubricaCod in the "H" branch, therefore sees "99" instead of "42".
        If (TipoCalc = "D") And Item.CodigoTabela = "42" Then
            Item.CodigoTabela = "99"
        End If

        ' Horas and Total are cleared so that no figure left by a previous item reaches Grava12.
        ' Any branch that sets nothing records zero.
        Horas = 0
        Total = 0.0

        ' "V" items take hours and value straight from an entry and return at the end of this
        ' block. The later blocks are never reached for them.
        If Item.Lancamento = "V" Then
            If TipoCalc = "REC" Then
                ' Termination reads the termination entry first and falls back to the employee's
                ' monetary monthly entry for this item.
                Dim lancamentoRescisorioLista As LancamentoRescisorio = New LancamentoRescisorioBusiness().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                If lancamentoRescisorioLista Is Nothing = False Then
                    HTOTAL = lancamentoRescisorioLista.Horas
                    VTOTAL = lancamentoRescisorioLista.Valor
                Else
                    Dim lancamentoMensalLista As LancamentoMensal = (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                                                                     Where
                                lancamentoMensal.Funcionario = Funcionario.Codigo And
                                lancamentoMensal.Monetario = Lancamento.MONETARIO.SIM And
                                lancamentoMensal.Item = Item.Codigo).FirstOrDefault()

                    If Not lancamentoMensalLista Is Nothing Then
                        HTOTAL = lancamentoMensalLista.Horas
                        VTOTAL = lancamentoMensalLista.Valor
                    End If
                End If
            ElseIf TipoCalc = "D" Then
                ' For TipoCalc "D" only the Lancamento13 entry is consulted, with no fallback to
                ' the monthly list.
                Dim lancamento13Lista As Business.Lancamento13 = New Lancamento13Business().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                If Not lancamento13Lista Is Nothing Then
                    HTOTAL = lancamento13Lista.Horas
                    VTOTAL = lancamento13Lista.Valor
                End If
            ElseIf Not TipoCalc = "REC" Then
                ' The employee must have at least one monetary monthly entry before this item's
                ' own monetary entry is looked up.
                contar = (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                          Where lancamentoMensal.Funcionario = Funcionario.Codigo And
                                lancamentoMensal.Monetario = Lancamento.MONETARIO.SIM).Count()
                If contar > 0 Then
                    Dim lancamentoMensalLista As LancamentoMensal
                    If Business.Shared.Movimento = 98 Then
                        lancamentoMensalLista = (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                                                 Where
                                        lancamentoMensal.Funcionario = Funcionario.Codigo And
                                        lancamentoMensal.Monetario = Lancamento.MONETARIO.SIM And
                                        lancamentoMensal.Item = Item.Codigo).FirstOrDefault()
                    Else
                        lancamentoMensalLista = (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                                                 Where
                                        lancamentoMensal.Funcionario = Funcionario.Codigo And
                                        lancamentoMensal.Monetario = Lancamento.MONETARIO.SIM And
                                        lancamentoMensal.Item = Item.Codigo).FirstOrDefault()
                    End If

                    If Not lancamentoMensalLista Is Nothing Then
                        HTOTAL = lancamentoMensalLista.Horas
                        VTOTAL = lancamentoMensalLista.Valor
                    End If
                End If
            End If

            ' When both values are Nothing, the comparisons yield Nothing and the Else returns
            ' True without calling Grava12. A negative value alone still counts, a negative hour
            ' count alone does not. Example: HTOTAL Nothing and VTOTAL 150 passes the test, then
            ' HTOTAL <> 0 is Nothing, so Total = 150.
            If (HTOTAL > 0) Or (VTOTAL <> 0) Then
                ' With hours present, a missing value becomes 0. Example: HTOTAL 8 and VTOTAL
                ' Nothing gives Total 0 and Horas 8.
                If HTOTAL <> 0 Then
                    Total = IIf(VTOTAL Is Nothing, 0, VTOTAL)
                Else
                    Total = CDec(VTOTAL)
                End If

                Horas = 0

                If HTOTAL <> 0 Then
                    Horas = HTOTAL
                End If

                Grava12(Funcionario, Item)

                Return True
            Else
                Return True
            End If

        ElseIf Item.Lancamento = "H" And Item.Geral = "V" Then
            ' rubricaCod holds CodigoTabela after any rewrite above. "04", "05" and "27" select
            ' the special cases below.
            rubricaCod = Item.CodigoTabela

            ' Convert.ToString turns a missing Operador into "". Such an item returns True with
            ' Total still 0, and Grava12 is not called.
            If Convert.ToString(Item.Operador) = "" Then
                Return True
            End If

            If Base = 0 Then
                Base = VALORBASE(Item, Base, empresa, Funcionario)
            End If

            FUN_HORAS(Item, Funcionario, Nothing)

            ' HMOVTO is cleared before HORAS_MOVTO runs. If that call leaves it untouched, the
            ' hour-multiplied totals below come out as zero.
            HMOVTO = 0

            HORAS_MOVTO(Funcionario, Item)

            ' HRAS is used as a divisor under Operador "1", so 0 is replaced by 1. Several later
            ' tests use HRAS = 1 to mean that no hour figure was available.
            If HRAS = 0 Then
                HRAS = 1
            End If


            ' A missing Porcentagem converts to "". OrElse then skips Convert.ToDecimal, so
            ' Nothing and 0 both take this path.
            If Convert.ToString(Item.Porcentagem) = "" OrElse Convert.ToDecimal(Item.Porcentagem) = 0 Then
                ' And does not short-circuit, so DataAdmissao.Value is read for every item
                ' reaching this line. A missing admission date throws InvalidOperationException.
                ' For "04" items admitted in the current year, the months from the admission month
                ' through December are counted: admitted in April gives 12 - 4 + 1 = 9, and Base
                ' 1200 becomes 100 × 9 = 900.
                If rubricaCod = "04" And Funcionario.DataAdmissao.Value.Year = Business.Shared.Ano And Not Funcionario.TipoMovimento = 7 Then
                    mmov = 12 - ((Funcionario.DataAdmissao.Value).Month) + 1

                    Base = Base / 12
                    Base = Base * mmov

                ElseIf IsNothing(Funcionario.DataDemissao) = False And rubricaCod = "04" Then
                    ' For a dismissed employee only the months before the dismissal month count.
                    ' Dismissal in June gives mmov 5, and Base 1200 becomes 500.
                    mmov = ((Funcionario.DataDemissao.Value).Month) - 1
                    Base = Base / 12
                    Base = Base * mmov

                Else
                    If TipoCalc = "" And rubricaCod = "04" Then
                        mmov = 12
                    End If
                End If

                ' For "04" items, Atividade "2" scales Base again by the months BUSCA_13 leaves in
                ' mesesProporcional13. Atividade "3" only calls BUSCA_13, whose month count the
                ' Operador "2" branch uses.
                If rubricaCod = "04" Then
                    If Funcionario.Atividade = "2" Then
                        BUSCA_13(Funcionario, Item)
                        Base = Base / 12
                        Base = Base * mesesProporcional13
                    ElseIf Funcionario.Atividade = "3" Then
                        BUSCA_13(Funcionario, Item)
                    End If

                End If

                ' Operador "1" is an hourly rate times hours. Example: Base 2200, HRAS 220 and
                ' HMOVTO 10 give Total 100.
                If Item.Operador = "1" Then
                    Horas = HMOVTO

                    ' The quotient is stored in an Integer and so rounded. 12 / 220 becomes 0,
                    ' while with HRAS 1 mmov stays 12 and later replaces Horas.
                    If mmov > 0 And rubricaCod = "04" Then
                        mmov = mmov / HRAS
                    End If
                    Total = Base / HRAS * HMOVTO


                    ' In a normal run, table "27" totals are scaled up to a 30-day month by worked
                    ' plus leave days. Total 200 with TRABALHOU 10 and DiasAfast 10 gives 200 / 20
                    ' × 30 = 300.
                    If TipoCalc = "" And TRABALHOU <> 30 And DiasAfast <> 0 And Item.CodigoTabela = "27" Then
                        Total = Total / (TRABALHOU + DiasAfast) * 30
                    End If

                    ' In a "D" run with a month typed on the form, the total is cut to the
                    ' proportional months: 1200 with mesesProporcional13 6 gives 600.
                    If TipoCalc = "D" And mesTextBox.Text <> "" Then
                        Total = Total / 12 * mesesProporcional13
                    End If


                    ' In a termination run, tables other than "27" and "55" are prorated by worked
                    ' days. This happens only for non-integral items whose HRAS was 1: Total 300
                    ' with TRABALHOU 12 gives 120.
                    If TipoCalc = "REC" And Item.CodigoTabela <> "27" And Item.CodigoTabela <> "55" Then
                        If TRABALHOU <> 0 Then
                            If Item.ValorIntegral = False Then
                                If HRAS = 1 Then
                                    Total = Total / 30 * TRABALHOU
                                End If
                            End If

                        End If

                    End If


                    ' This overrides the Total above. The digits after the separator are read as
                    ' minutes, not hundredths: HMOVTO 8.30 with Base 2200 and JORESP 220 gives 10
                    ' × 8 + 10 / 60 × 30 = 85. Splitting on a comma requires a culture whose
                    ' decimal separator is a comma, otherwise hora(1) does not exist.
                    If Item.CodigoTabela = "27" And Item.Divisor = "M" Then
                        Dim hora() As String = Split(Format(HMOVTO, "0.00"), ",")
                        Dim hh As String = hora(0)
                        Dim mm As String = hora(1)
                        Dim vhora As Decimal = Base / JORESP
                        Dim Horavalor = vhora * hh
                        Dim minutovalor = vhora / 60 * mm
                        Total = Horavalor + minutovalor
                        Horas = HMOVTO
                    End If


                ElseIf Item.Operador = "2" Then
                    mmov = 0
                    ' For "04" items with Atividade "3" (except when Empresa is 86), both figures
                    ' come from the month count set by BUSCA_13: Base 1200 with 6 months gives
                    ' Total 600 and Horas 6.
                    If rubricaCod = "04" And Funcionario.Atividade = "3" And Business.Shared.Empresa <> 86 Then

                        Horas = mesesProporcional13
                        Total = Base / 12 * mesesProporcional13
                    ElseIf Item.ValorReferencia > 0 Then

                        ' A positive ValorReferencia makes Base a unit price times the moved
                        ' hours, with HRAS ignored.
                        Horas = HMOVTO
                        Total = Base * HMOVTO
                    Else

                        If HMOVTO > 0 Then
                            If Item.CodigoTabela = "05" Then
                                If Item.Admissao = False Then
                                    If (Funcionario.DataAdmissao.Value).Year = Business.Shared.Ano Then
                                        ' For table "05" items not flagged Admissao, with
                                        ' admission in the current year, only the months between
                                        ' the admission month and the current month count. Mes 9
                                        ' and admission in March give mmov 6, and Base 1200
                                        ' becomes 600.
                                        mmov = (Business.Shared.Mes) - ((Funcionario.DataAdmissao.Value).Month)
                                        Base = Base / 12
                                        Base = Base * mmov
                                    Else
                                        If HRAS = 1 Then
                                            mmov = 12
                                        End If
                                    End If
                                Else
                                    If HRAS = 1 Then
                                        mmov = 12
                                    End If
                                End If
                            Else
                                If HRAS = 1 Then
                                    mmov = 12
                                End If

                            End If

                            Horas = HRAS
                            ' Here HRAS is a multiplier, and mmov only feeds Horas later. When
                            ' HMOVTO is 0, the total is Base × HRAS alone.
                            Total = Base * HRAS * HMOVTO
                        Else
                            Horas = HRAS
                            Total = Base * HRAS
                        End If

                    End If

                End If
            ElseIf Not Item.Porcentagem = 0 Then

                ' This uses the same hours:minutes reading, with the hourly rate raised to the
                ' given percentage. Base 2200, HRAS 220 and Porcentagem 50 give a rate of 5, so
                ' HMOVTO 2.30 yields 10 + 2.5 = 12.5.
                If Item.Operador = "1" Then
                    Dim hora() As String = Split(Format(HMOVTO, "0.00"), ",")
                    Dim hh As String = hora(0)
                    Dim mm As String = hora(1)
                    Dim vhora As Double = Base / HRAS * Item.Porcentagem / 100
                    Dim Horavalor = vhora * hh
                    Dim minutovalor = vhora / 60 * mm
                    Total = Horavalor + minutovalor
                    Horas = HMOVTO
                ElseIf Item.Operador = "2" Then
                    ' The percentage is added on top of the product: Base 10, HRAS 1 and HMOVTO 4
                    ' with Porcentagem 50 give 40 × 150 / 100 = 60. Horas is not set here.
                    Total = Base * HRAS * HMOVTO
                    Total = Total * (100 + Item.Porcentagem) / 100
                End If
            End If

            If (mesesProporcional13 Is Nothing = False AndAlso mesesProporcional13 <> 0 AndAlso HMOVTO = 0) OrElse (mmov <> 0) Then
                ' Any non-zero month count left in mmov becomes the reported Horas, for example
                ' the 9 months counted for an April admission.
                If mmov <> 0 Then
                    Horas = mmov
                End If

            Else
                If ((mesesProporcional13 Is Nothing = False AndAlso mesesProporcional13 <> 0) AndAlso HMOVTO = 0) Then
                    Horas = mesesProporcional13
                Else
                    ' In a "D" run with a month typed on the form, the reported hours are scaled
                    ' by months: 10 hours with 6 proportional months become 5.
                    If TipoCalc = "D" And mesTextBox.Text <> "" Then
                        Horas = Horas / 12 * mesesProporcional13
                    End If
                End If

            End If

            Grava12(Funcionario, Item)

            ' For "H"/"V" items the pension routine depends on the form's checkbox. The "F"/"V"
            ' paths below call it unconditionally.
            If pensaoOutrosMovCheckBox.Checked = True Then
                ROTINA_PENSAO(Funcionario, Item)
            End If
        End If

        Dim codigoFixo As String

        ' VALOR_SEXTORESCISAO holds an hour count in the "H"/"D" block and the fixed entry's value
        ' in the "F"/"V" block.
        Dim VALOR_SEXTORESCISAO As Decimal? = Nothing

        ' "H"/"D" items are priced as a quantity times ValorReferencia. codigo becomes "S" only
        ' when a quantity is found.
        If Item.Lancamento = "H" And Item.Geral = "D" Then
            codigo = "N"

            If TipoCalc = "REC" Then
                Dim lancamentoRescisorioLista As LancamentoRescisorio = New LancamentoRescisorioBusiness().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                If Not lancamentoRescisorioLista Is Nothing Then
                    VALOR_SEXTORESCISAO = lancamentoRescisorioLista.Horas
                Else
                    ' Unlike the "V" branch, this fallback monthly lookup does not filter on
                    ' Monetario.
                    Dim lancamentoMensalLista As LancamentoMensal = (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                                                                     Where
                                lancamentoMensal.Funcionario = Funcionario.Codigo And
                                lancamentoMensal.Item = Item.Codigo).FirstOrDefault()

                    If Not lancamentoMensalLista Is Nothing Then
                        VALOR_SEXTORESCISAO = lancamentoMensalLista.Horas
                    End If
                End If
            End If

            If TipoCalc = "D" Then
                Dim lancamento13Lista As Lancamento13 = New Lancamento13Business().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                If lancamento13Lista IsNot Nothing Then
                    VALOR_SEXTORESCISAO = lancamento13Lista.Horas
                Else
                    Dim lancamentoMensalLista As LancamentoMensal = (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                                                                     Where
                                lancamentoMensal.Funcionario = Funcionario.Codigo And
                                lancamentoMensal.Item = Item.Codigo).FirstOrDefault()

                    If Not lancamentoMensalLista Is Nothing Then
                        VALOR_SEXTORESCISAO = lancamentoMensalLista.Horas
                    End If


                End If

            Else
                ' A termination run also reaches this Else, because TipoCalc is not "D". A monthly
                ' entry for the item therefore replaces hours read from the termination entry.
                Dim lancamentoMensalLista As LancamentoMensal =
                    (From lancamentoMensal As LancamentoMensal In lancamentoMensalList
                     Where
                                lancamentoMensal.Funcionario = Funcionario.Codigo And
                                lancamentoMensal.Item = Item.Codigo).FirstOrDefault()

                If Not lancamentoMensalLista Is Nothing Then
                    VALOR_SEXTORESCISAO = lancamentoMensalLista.Horas
                End If
            End If

            ' A found entry counts even with zero hours. Without one, a single unit is granted in
            ' the employee's birth month when the item is flagged CalculaAniversario "S".
            If VALOR_SEXTORESCISAO IsNot Nothing Then
                HMOVTO = VALOR_SEXTORESCISAO
                codigo = "S"
            Else

                If Funcionario.DataNascimento IsNot Nothing Then
                    Dim auxMes As Integer
                    auxMes = Funcionario.DataNascimento.Value.Month

                    If Item.CalculaAniversario = "S" And auxMes = Business.Shared.Mes Then
                        HMOVTO = 1
                        codigo = "S"

                    End If
                End If

            End If


            ' The total is prorated by wkDIA under 30 days: 2 units at 50 give 100, and wkDIA 15
            ' makes it 50. Without a ValorReferencia, Grava12 is not called.
            If codigo = "S" Then
                If Not Item.ValorReferencia Is Nothing Then
                    Total = HMOVTO * Item.ValorReferencia


                    If wkDIA < 30 Then
                        Total = (Total * wkDIA) / 30
                    End If

                    Horas = Nothing
                    Grava12(Funcionario, Item)
                End If
            End If

        End If

        If Item.Lancamento = "F" And Item.Geral = "D" Then
            If Not Item.ValorReferencia Is Nothing AndAlso Item.ValorReferencia > 0 Then
                ' When no function matches CodFuncao, FirstOrDefault returns Nothing, which
                ' compares equal to "". An empty or missing Provimento is the only path
                ' that returns False.
                codigoFixo = (From funcao In funcaoList
                              Where funcao.Codigo = CodFuncao
                              Select funcao.Provimento).FirstOrDefault()

                If codigoFixo = "" Then
                    MsgBox("Função " & CodFuncao & " não encontrada Do funcionário " & Funcionario.Codigo & "!", MsgBoxStyle.Information)
                    Return False
                End If

                Dim VALOR_DO_FIXO As Decimal? = Nothing
                ' A function whose Provimento is "3" skips this whole block, so Grava12 is not
                ' called here for that item.
                If codigoFixo <> "3" Or Convert.ToString(codigoFixo) = "" Then

                    Dim lancamentoFixoLista As LancamentoFixo = (From lancamentoFixo As LancamentoFixo In lancamentoFixoList
                                                                 Where lancamentoFixo.Funcionario = Funcionario.Codigo And
                                lancamentoFixo.Item = Item.Codigo).FirstOrDefault()

                    ' The employee's fixed entry value takes precedence over the item's
                    ' ValorReferencia.
                    If Not lancamentoFixoLista Is Nothing Then
                        VALOR_DO_FIXO = CDec(lancamentoFixoLista.Valor)
                    Else
                        VALOR_DO_FIXO = Item.ValorReferencia
                    End If

                    ' For birthday items Total stays 0 outside the chosen month. OP13 1 pays in
                    ' the birth month; OP13 2 pays in the following month, where Mod 12 + 1 wraps
                    ' December to 1. The employee needs a DataNascimento here, because And
                    ' evaluates both .Value reads.
                    If Item.CalculaAniversario = "S" Then
                        If (Item.OP13 = 1 And Funcionario.DataNascimento.Value.Month = Business.Shared.Mes) Then
                            Total = VALOR_DO_FIXO


                        ElseIf (Item.OP13 = 2 And Funcionario.DataNascimento.Value.Month Mod 12 + 1 = Business.Shared.Mes) Then
                            Total = VALOR_DO_FIXO

                        End If
                    Else
                        Total = VALOR_DO_FIXO
                    End If

                    Dim baseCalculoObj As BaseCalculo = Nothing

                    ' When Empresa is 43, items 500 and above in a partial month follow their
                    ' BaseCalculo record. A record that is found, proportional or not, also skips
                    ' the general proration below.
                    If Business.Shared.Empresa = 43 Then
                        If Item.Codigo >= 500 Then
                            If TRABALHOU < 30 Then

                                baseCalculoObj = (From baseCalculo As BaseCalculo In baseCalculoList
                                                  Where baseCalculo.Item = Item.Codigo).FirstOrDefault()

                                If Not baseCalculoObj Is Nothing Then
                                    If baseCalculoObj.Proporcional = 1 Then
                                        Total = (Total * TRABALHOU) / 30
                                    Else
                                        Total = Total
                                    End If

                                End If

                            End If
                        End If
                    End If

                    If baseCalculoObj Is Nothing Then
                        If Not TipoCalc = "D" Then
                            ' CodigoTabela is compared with the number 24, so the string is
                            ' converted to a number before comparing.
                            If Item.CodigoTabela <> 24 Then
                                ' In a partial month the fixed value is prorated by worked days:
                                ' 1000 with TRABALHOU 20 gives about 666.67. Except when Empresa
                                ' is 39, this applies only when the employee has no maternity or
                                ' leave days. With no worked days and some maternity days, the
                                ' maternity days are used instead.
                                If TRABALHOU < 30 And TRABALHOU <> 0 Then
                                    If Business.Shared.Empresa <> 39 Then
                                        If DiasMaternidade = 0 And DiasAfast = 0 Then
                                            Total = (Total * TRABALHOU) / 30
                                        End If
                                    Else
                                        Total = (Total * TRABALHOU) / 30
                                    End If
                                Else
                                    If TRABALHOU = 0 And DiasMaternidade <> 0 Then
                                        Total = (Total * DiasMaternidade) / 30
                                    End If
                                End If
                            Else
                                If VALOR_DO_FIXO = 0 And TRABALHOU < 30 And TRABALHOU <> 0 Then
                                    Total = (Total * TRABALHOU) / 30

                                    valorTrab = Total
                                Else
                                    ' This overwrites the shared TRABALHOU and DiasMaternidade
                                    ' fields. Every later calculation that reads them sees a full
                                    ' month with no maternity days.
                                    TRABALHOU = 30
                                    DiasMaternidade = 0
                                End If
                            End If

                        Else
                            ' In a "D" run the Lancamento13 value, when present, replaces the
                            ' fixed value and no proration applies.
                            Dim lancamento13Lista As Lancamento13 = New Lancamento13Business().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                            If Not lancamento13Lista Is Nothing Then
                                Total = lancamento13Lista.Valor
                            End If

                        End If
                    End If


                    Horas = Nothing
                    Grava12(Funcionario, Item)
                End If

            End If


        End If

        ' This block runs after the previous one for the same "F"/"D" item, so Grava12 can be
        ' called twice for it. Here Total is recomputed from Base.
        If Item.Lancamento = "F" And Item.Geral = "D" Then
            If Base > 0 Then
                ' AndAlso keeps CInt from seeing an empty Operador. A non-numeric Operador would
                ' still fail to convert.
                If Convert.ToString(Item.Operador) <> "" AndAlso CInt(Item.Operador) > 0 Then
                    Total = Nothing
                    ' Operador "1" divides Base by VariavelFormula. Operador "2" takes a
                    ' percentage: Base 3000 at 10 gives 300. If neither matches, Grava12 still
                    ' runs, with Total Nothing.
                    If Item.Operador = "1" And Item.Divisor = "V" And Not Item.VariavelFormula = 0 Then
                        Horas = Item.VariavelFormula
                        Total = Base / Item.VariavelFormula
                    End If

                    If Item.Operador = "2" And Item.Divisor = "V" And Not Item.Porcentagem = 0 Then
                        Horas = Item.Porcentagem
                        Total = (Base * Item.Porcentagem) / 100
                    End If

                    Grava12(Funcionario, Item)
                End If

            End If
        End If


        If Item.Lancamento = "F" And Item.Geral = "V" Then

            ' In a "D" run, "V", "P" and "A" items copy the Lancamento13 value, and "A" items also
            ' copy its hours. Nothing is recorded when no entry exists.
            If (Item.Variavel = "V" Or Item.Variavel = "P" Or Item.Variavel = "A") And TipoCalc = "D" Then
                Dim lancamento13ListaOne As Lancamento13 = New Lancamento13Business().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                If Not lancamento13ListaOne Is Nothing Then

                    If Item.Variavel = "A" Then
                        Horas = lancamento13ListaOne.Horas
                    End If

                    Total = lancamento13ListaOne.Valor

                    Grava12(Funcionario, Item)
                    ROTINA_PENSAO(Funcionario, Item)
                End If

            ElseIf Item.Variavel = "H" And TipoCalc = "D" Then

                Dim lancamento13ListaOne As Lancamento13 = New Lancamento13Business().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()

                If Not lancamento13ListaOne Is Nothing Then
                    Horas = lancamento13ListaOne.Horas
                    ' Here the Lancamento13 hours act as a percentage of ValorReferencia: 200 with
                    ' 50 gives 100. Only items below 500 reach Grava12.
                    If Not Item.ValorReferencia Is Nothing AndAlso Item.ValorReferencia > 0 Then
                        Total = Item.ValorReferencia
                        Total = Convert.ToDecimal(Total) * Horas / 100
                        If Item.Codigo < 500 Then
                            Grava12(Funcionario, Item)
                        End If

                    End If


                End If
            Else

                Dim lancamentoFixoLista As LancamentoFixo = (From lancamentoFixo As LancamentoFixo In lancamentoFixoList
                                                             Where lancamentoFixo.Funcionario = Funcionario.Codigo And
                                lancamentoFixo.Item = Item.Codigo).FirstOrDefault()

                ' Every remaining "F"/"V" case needs the employee's fixed entry. Its Classe and
                ' Tipo select which of the blocks below apply.
                If Not lancamentoFixoLista Is Nothing Then

                    classe = lancamentoFixoLista.Classe
                    tipo = lancamentoFixoLista.Tipo
                    Horas = Nothing

                    VALOR_SEXTORESCISAO = lancamentoFixoLista.Valor


                    ' When Empresa is 28, item 156 is topped up to a minimum of 10% of the salary
                    ' band named by function 49's FaixaInicial. First throws if function 49 is
                    ' absent from funcaoList.
                    If Business.Shared.Empresa = 28 And Item.Codigo = 156 Then
                        Dim faixaDefinida As String = (From x In funcaoList
                                                       Where x.Codigo = 49
                                                       Select y = x.FaixaInicial).First()

                        Dim faixa As Business.FaixaSalarial = New FaixaSalarialBusiness().GetFaixaSalarial(faixaDefinida, False)

                        Dim valorMinimo As Double = faixa.Valor * 10 / 100
                        BASE_DE_CALCULO(Funcionario, Item)

                        If Base < valorMinimo Then

                            Dim diferenca As Double = valorMinimo - Base
                            ' The difference is cut, not rounded, to two decimals by trimming its
                            ' text two characters past the comma. "12,3456" becomes "12,34". Text
                            ' without a comma is kept whole.
                            Dim posicao As Integer = InStr(diferenca, ",")
                            If posicao > 0 Then
                                posicao = posicao + 2
                                diferenca = Mid(diferenca, 1, posicao)
                            End If

                            Dim Valorarredondado = diferenca

                            ' Only a changed difference is written back. It becomes the value used
                            ' below, and the stored entry is updated with its text using a dot as
                            ' separator.
                            If (Valorarredondado) <> CDbl(VALOR_SEXTORESCISAO) Then

                                VALOR_SEXTORESCISAO = diferenca
                                Dim fixosj As New Business.LancamentoFixo
                                fixosj = lancamentoFixoLista
                                fixosj.Codigo = Funcionario.Codigo
                                fixosj.Valor = diferenca
                                fixosj.Valor = fixosj.Valor.Replace(",", ".")
                                fixosj.AntigoCODIVENDES = Item.Codigo

                                If fixosj.Quantidade Is Nothing Then
                                    fixosj.Quantidade = 0
                                End If
                                If fixosj.Parcelas Is Nothing Then
                                    fixosj.Parcelas = 0
                                End If

                                Dim oki As Boolean = New LancamentoFixoBusiness().Update(fixosj)

                            End If
                        End If

                    End If


                    ' In a termination run, the termination entry's value replaces the fixed value
                    ' for every class below.
                    If TipoCalc = "REC" Then
                        Dim lancamentoRescisorioLista As LancamentoRescisorio = New LancamentoRescisorioBusiness().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                        If Not lancamentoRescisorioLista Is Nothing Then
                            VALOR_SEXTORESCISAO = lancamentoRescisorioLista.Valor
                        End If
                    End If


                    ' Hours-class entries with tipo "CM" price the fixed quantity at Base over
                    ' VariavelFormula: Base 2200, VariavelFormula 220 and quantity 10 give 100.
                    If classe = "H" And tipo = "CM" Then
                        If Item.Operador = "1" Then
                            Total = Base / Item.VariavelFormula
                            Total = Total * VALOR_SEXTORESCISAO
                            Horas = VALOR_SEXTORESCISAO
                            Grava12(Funcionario, Item)
                        End If
                    End If

                    If classe = "V" And tipo = "FI" Then

                        Total = VALOR_SEXTORESCISAO

                        ' Pension items in calculation type 20 are reduced to the proportional
                        ' months: 600 with 6 months gives 300.
                        If (mesesProporcional13 <> 12 And Item.ItemPensao = True And IdTipoCalculo = 20) Then
                            Total = (Total / 12) * mesesProporcional13
                        End If

                        If Not lancamentoFixoLista.DataInicio Is Nothing Then
                            Dim data As Date = DateSerial(Business.Shared.Ano, Business.Shared.Mes, 1)
                            Dim datarubrica As Date = DateSerial(lancamentoFixoLista.DataInicio.Value.Year, lancamentoFixoLista.DataInicio.Value.Month, 1)

                            ' Both dates are taken to the first of their month. An entry starting
                            ' in a later month than the current one returns at once with Total
                            ' cleared and without calling Grava12.
                            If datarubrica > data Then
                                Total = Nothing
                                Return True
                            End If
                        End If

                        If Item.Codigo < 500 Or IdTipoCalculo = 40 Then
                            ' In a "D" run BUSCA_13 is called. Short of 12 months worked, only
                            ' Horas takes the month count; the value itself is not scaled here.
                            If TipoCalc = "D" Then
                                BUSCA_13(Funcionario, Item)
                                If MES_TRAB = 12 Then
                                    Total = Total
                                Else

                                    Horas = mesesProporcional13
                                End If

                            Else
                                Horas = Nothing

                                If Not TipoCalc = "D" Then
                                    If Not Item.ValorIntegral Then
                                        ' In a partial month, non-integral values are prorated by
                                        ' worked, maternity and leave days together: 900 with 10
                                        ' worked and 5 leave days gives Horas 15 and Total 450.
                                        ' The pro-maternity share is kept apart in
                                        ' TotalAfastProMat.
                                        If TRABALHOU < 30 And TRABALHOU > 0 Then
                                            If DiasProMaternidade <> 0 Then
                                                TotalAfastProMat = (Total * DiasProMaternidade) / 30
                                            End If


                                            Horas = TRABALHOU + DiasMaternidade + DiasAfast
                                            Total = (Total * (TRABALHOU + DiasMaternidade + DiasAfast)) / 30
                                        Else
                                            ' Outside a partial month, exactly 15 leave days halve
                                            ' the value.
                                            If DiasAfast = 15 Then
                                                Total = (Total / 30) * DiasAfast
                                            End If
                                        End If

                                    Else
                                        ' Integral items clear the shared DiasAfast, which later
                                        ' calculations read.
                                        DiasAfast = Nothing
                                    End If

                                End If

                            End If
                        End If

                        ' With TRABALHOU at 0 this product is 0. An item of 500 or above with no
                        ' worked or leave days is therefore recorded as zero when the global
                        ' AuxilioDoenca flag is "S".
                        If VariaveisGlobais.AuxilioDoenca = "S" And Item.Codigo >= 500 And (TRABALHOU = 0 And DiasAfast = 0) Then
                            Total = (Total / 30) * TRABALHOU
                        End If

                        Grava12(Funcionario, Item)
                        ROTINA_PENSAO(Funcionario, Item)

                    End If

                    ' For "FF" entries ValorReferencia supplies the price and the fixed value
                    ' becomes Horas. Classe decides further down how the two combine.
                    If tipo = "FF" Then
                        If Not Item.ValorReferencia Is Nothing AndAlso Item.ValorReferencia > 0 Then
                            Total = Item.ValorReferencia
                            Horas = VALOR_SEXTORESCISAO

                            If Item.Codigo < 500 Then
                                If TRABALHOU < 30 And Not TipoCalc = "D" Then

                                    ' When the company's AuxilioDoenca is "Sim" and no days were
                                    ' worked, Proporcional 1 items take the pro-maternity share
                                    ' and then the maternity share. When both exist, the maternity
                                    ' share prevails.
                                    If empresa.AuxilioDoenca = "Sim" And TRABALHOU = 0 Then
                                        If ProMaternidade = "S" Then
                                            TotalAfastProMat = (Total / 30) * DiasProMaternidade
                                            If Item.Proporcional = 1 Then
                                                Total = TotalAfastProMat
                                            End If
                                        End If
                                        If DiasMaternidade <> 0 Then
                                            TotalAfastM = (Total / 30) * DiasMaternidade
                                            If Item.Proporcional = 1 Then
                                                Total = TotalAfastM
                                            End If

                                        End If

                                    Else

                                        ' With maternity days, Proporcional 0 keeps every counted
                                        ' day and Proporcional 1 keeps worked days only. Reference
                                        ' 300 with 10 worked and 20 maternity days gives 300 or
                                        ' 100.
                                        If DiasMaternidade <> 0 Or DiasProMaternidade <> 0 Then
                                            If DiasAfast <> 0 Or DiasMaternidade <> 0 Or DiasProMaternidade <> 0 Then
                                                If Item.Proporcional = 0 Then
                                                    Total = (Total / 30) * (TRABALHOU + DiasAfast + DiasMaternidade + DiasProMaternidade)
                                                Else
                                                    Total = (Total / 30) * TRABALHOU
                                                End If


                                            End If
                                        Else
                                            ' Items flagged AuxDoencaAcidTrabalho are not prorated
                                            ' in this path.
                                            If Not Item.AuxDoencaAcidTrabalho Then
                                                If DiasAfast <> 0 And Item.Proporcional = 0 And Item.CalculaAuxilioDoenca Then
                                                    Total = (Total / 30) * (TRABALHOU + DiasAfast + DiasMaternidade)
                                                Else

                                                    If VariaveisGlobais.AuxilioDoenca = "" Then
                                                        Total = (Total / 30) * TRABALHOU
                                                    Else
                                                        Total = (Total / 30) * (TRABALHOU + DiasAfast)
                                                    End If
                                                End If
                                            End If
                                        End If

                                        ' Horas falls back to worked days only when the fixed
                                        ' quantity was zero.
                                        If Horas = 0 Then
                                            Horas = TRABALHOU

                                        End If

                                    End If

                                    ' An employee with no worked, leave, maternity, pro-maternity
                                    ' or DiasSaude days gets no value for the item.
                                    If DiasAfast + DiasMaternidade + DiasProMaternidade + DiasSaude = 0 And TRABALHOU = 0 Then
                                        Total = Nothing
                                    End If
                                End If
                            End If

                            If Business.Shared.Empresa = 20 Then
                                'soma o que tiver como valor de complemento.
                                If Base > 0 Then
                                    Total = Total + Base
                                End If

                            End If

                            ' Classe decides how the fixed quantity applies. "V" leaves the price
                            ' as it is, "Q" multiplies it, and any other class treats the quantity
                            ' as a percentage. For a price of 200 and a quantity of 30, "Q" gives
                            ' 6000 and others give 60.
                            If Not classe = "V" And Not classe = "Q" Then
                                Total = Total * VALOR_SEXTORESCISAO / 100
                            End If

                            If classe = "Q" Then
                                Total = Total * VALOR_SEXTORESCISAO
                            End If

                            ' In a "D" run, "P" items take the Lancamento13 value and discard
                            ' everything computed above.
                            If TipoCalc = "D" And Item.Variavel = "P" Then
                                Dim lancamento13ListaTwo As Lancamento13 = New Lancamento13Business().List(Funcionario.Codigo, Item.Codigo).FirstOrDefault()
                                If Not lancamento13ListaTwo Is Nothing Then
                                    Total = lancamento13ListaTwo.Valor
                                End If
                            End If

                            Grava12(Funcionario, Item)
                            ROTINA_PENSAO(Funcionario, Item)

                        End If
                    End If

                    ' "P"/"CM" is a percentage of Base: Base 2000 at 5 gives 100. valorTrab is
                    ' zeroed when a partial month includes leave or maternity days.
                    If classe = "P" And tipo = "CM" Then
                        Total = Nothing
                        Total = Base * VALOR_SEXTORESCISAO
                        Total = Total / 100
                        Horas = VALOR_SEXTORESCISAO
                        If TRABALHOU <> 30 Then
                            If TRABALHOU > 0 And (DiasAfast > 0 Or DiasMaternidade > 0) Then
                                valorTrab = 0
                            End If
                        End If

                        Grava12(Funcionario, Item)
                        ROTINA_PENSAO(Funcionario, Item)
                    End If

                    ' "P"/"SL" applies the percentage to the employee's net monthly result. Items
                    ' below 500 are added and all others subtracted: 2000 and 300 net to 1700, and
                    ' 10% of that gives 170.
                    If classe = "P" And tipo = "SL" Then
                        Total = Nothing
                        Horas = Nothing

                        Dim sld As Decimal = 0
                        Dim CalculoMensalLista As List(Of Calculo) =
                            New CalculoBusiness().GetCalculoMensal(Funcionario.Codigo, Nothing, True, True, 0, 0, 0, Nothing, Nothing)

                        For Each calculoMens In CalculoMensalLista
                            If calculoMens.Item < 500 Then
                                sld = sld + calculoMens.Valor
                            Else
                                sld = sld - calculoMens.Valor
                            End If

                        Next

                        Total = sld * VALOR_SEXTORESCISAO
                        Total = Total / 100
                        Horas = VALOR_SEXTORESCISAO
                        Grava12(Funcionario, Item)
                        ROTINA_PENSAO(Funcionario, Item)
                    End If

                    ' "P"/"FX" is the same percentage of Base as "CM", but the pension routine is
                    ' not called.
                    If tipo = "FX" Then
                        If classe = "P" Then
                            Total = Base * VALOR_SEXTORESCISAO
                            Total = Total / 100
                            Horas = VALOR_SEXTORESCISAO
                            Grava12(Funcionario, Item)
                        End If
                    End If

                End If

            End If

        End If

        ' Every path that does not return earlier ends with True, whether or not Grava12 was
        ' called.
        Return True
    End Function

End Class

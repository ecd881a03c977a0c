Imports System.Data.SqlClient
Imports Business
Imports System.Net.Mail
Imports System.Collections.Generic
Imports DevExpress.XtraBars
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Menu
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing

Partial Public Class ControleFeriasForm
    Inherits System.Windows.Forms.Form

#Region "Methods"

#Region "GravaColetivo"

    ''' <summary>
    ''' Posts collective vacations for the employees returned by LancamentoColetivoFuncionario. It
    ''' first validates the collective fields and fills in defaults. For each employee it then finds
    ''' an acquisition period with enough balance and writes rows to TbControleFeriasLancamento and
    ''' AFTAI10. Employees without balance are collected and reported at the end. Any failed insert,
    ''' missing table-29 item or disabled automatic posting ends the whole loop. Nothing here undoes
    ''' rows already written for earlier employees.
    ''' </summary>
    Sub GravaColetivo()
        Try
            Dim ii As Integer
            Dim mensagem As String = ""
            Dim NaoLancadoRet As Integer = 0
            Dim msgVib As String = ""
            Dim sepColetivo As String
            Dim anoColetivo As Integer

            Dim msg As String = ""
            If inicioGozoColetivoTextBox.Text = "" Then
                MsgBox("Data do período de gozo inicial obrigatório!", vbInformation)
                msg = "S"
                inicioGozoColetivoTextBox.Focus()
                Exit Sub
            End If
            If gozoColetivoTextBox.Text = "" Then
                If pecuniaColetivoTextBox.Text = "" Then
                    MsgBox("Dias de gozo obrigatório!", vbInformation)
                    msg = "S"
                    gozoColetivoTextBox.Focus()
                    Exit Sub
                Else
                    ' With no enjoyment days but some pecuniary days, the days become 0. For
                    ' example, gozo "" with pecúnia "10" gives gozo "0", and the final date is
                    ' then set equal to the start date.
                    gozoColetivoTextBox.Text = 0
                End If
            End If
            If gozoColetivoTextBox.Text = "0" And inicioGozoColetivoTextBox.Text <> "" Then
                finalGozoColetivoTextBox.Text = inicioGozoColetivoTextBox.Text
            End If
            ' The text is compared as a number, so non-numeric text throws and ends in the Catch.
            ' Rejecting the case where both are zero means each posting carries at least one
            ' enjoyment or pecuniary day.
            If gozoColetivoTextBox.Text = 0 And Val(pecuniaColetivoTextBox.Text) = 0 Then
                MsgBox("Dias de gozo e pecúnia inválido!", vbInformation)
                msg = "S"
                gozoColetivoTextBox.Focus()
                Exit Sub
            End If

            ' The payment forecast and the notice date both default to the enjoyment start date.
            ' The month, the year and the DataPagamento and DataComunicacao columns below are all
            ' derived from these two fields.
            If previsaoPagamentoTextBox.Text = "" Then
                previsaoPagamentoTextBox.Text = inicioGozoColetivoTextBox.Text
            End If
            If dataComuColetivoTextBox.Text = "" Then
                dataComuColetivoTextBox.Text = inicioGozoColetivoTextBox.Text
            End If

            If tipoColetivoComboBox.Text = "" Then
                MsgBox("Tipo de concessão obrigatório!", vbInformation)
                msg = "S"
                tipoColetivoComboBox.Focus()
                Exit Sub
            End If
            If msg = "S" Then
                gozoColetivoTextBox.Focus()
                Exit Sub
            End If
            ' Turning an empty entry into "0" lets NumeroSql convert it later. CDbl would throw on
            ' an empty string.
            If pecuniaColetivoTextBox.Text = "" Then
                pecuniaColetivoTextBox.Text = "0"
            End If

            If msg = "S" Then
                Exit Sub
            End If

            ContarTodos = New ControleFeriasBusiness().LancamentoColetivoFuncionario
            SelecaoFuncionarios()
            SelecaoFuncoes()
            SelecaoRHResponsavel()

            For Each benef In ContarTodos
                Dim Integral As Object

                Dim faltas As Boolean = True
                ATUALIZA_FALTAS(benef.Codigo, faltas)
                ' This must be set before BuscaAquisitivo and the balance routines run for this
                ' employee. The Finally block puts the screen's value back.
                codigo = benef.Codigo

                BuscaAquisitivo()
                If msg = "S" Then
                    Exit Sub
                End If
                Dim aquisitivoInicial, aquisitivoFinal, limitePag
                ' Picks the oldest period for this company, firm and employee whose saldo covers
                ' the requested days and that is not prescribed (prescrito 0 or null). NumeroSql
                ' writes the day count with a dot decimal separator whatever the machine culture.
                Dim aquisitivoinicialBD As ControleFerias = New ControleFeriasBusiness().VerificaContFerias("select top 1 * from controleferias where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & benef.Codigo & " and saldo >= " & NumeroSql(gozoColetivoTextBox.Text) & " and (prescrito = 0 or (Prescrito is null)) order by aquisitivoInicial")
                If Not aquisitivoinicialBD Is Nothing Then
                    ' The dates are rendered month first. They are placed inside quoted SQL
                    ' literals and passed to DateAdd further down.
                    aquisitivoInicial = Format(aquisitivoinicialBD.AquisitivoInicial, "MM/dd/yyyy")
                    aquisitivoFinal = Format(aquisitivoinicialBD.Aquisitivofinal, "MM/dd/yyyy")
                    limitePag = Format(aquisitivoinicialBD.LimitePagamento, "MM/dd/yyyy")
                Else
                    ' Employees with no qualifying period are added as "codigo-nome", separated by
                    ' commas. The jump then skips every insert and the balance update for them.
                    If mensagem = "" Then
                        mensagem = benef.Codigo & "-" & benef.Nome
                    Else
                        mensagem = mensagem & ", " & benef.Codigo & "-" & benef.Nome
                    End If
                    GoTo ProxFeriasColetivo
                End If
                ' CDate reads the typed dates in the current culture, and Format rewrites them
                ' month first. In a day-first culture, 05/03/2025 becomes "03/05/2025".
                Dim coletivoGozoInicial As String = Format(CDate(inicioGozoColetivoTextBox.Text), "MM/dd/yyyy")
                Dim coletivoGozoFinal As String = Format(CDate(finalGozoColetivoTextBox.Text), "MM/dd/yyyy")
                Dim coletivoPrevisaoPagamento = IIf(previsaoPagamentoTextBox.Text = "", "Null", Format(CDate(previsaoPagamentoTextBox.Text), "MM/dd/yyyy"))
                Dim coletivoDataConcessaoComunicanda = IIf(dataComuColetivoTextBox.Text = "", "Null", Format(CDate(dataComuColetivoTextBox.Text), "MM/dd/yyyy"))

                ' The first two characters of the month-first forecast are the month written to
                ' the MES column, so "03/05/2025" gives 03. The year sits in the last four
                ' characters in either order, so Year returns 2025 however the string is read.
                sepColetivo = Mid(coletivoPrevisaoPagamento, 1, 2)
                anoColetivo = Year(coletivoPrevisaoPagamento)
                ' Both calls run with the period just found, before SaldoC and ItemLanc are read
                ' by the inserts below.
                SelecionaItemC(aquisitivoInicial, coletivoGozoInicial)
                VerificaSaldoC(aquisitivoInicial, aquisitivoFinal, benef.Codigo)

                If msg = "S" Then
                Else
                    ' Employees without automatic vacation posting stop the whole run, not just
                    ' their own turn. Any employees after them in the list are left untouched.
                    If benef.FeriasAut = True Then
                        ' The 1/3 vacation item is looked up by table code 29. A result of 0 means
                        ' it does not exist, and nothing more is posted.
                        Dim codTab As Object = New ItemBusiness().VerificaCODTAB(29)
                        If codTab = 0 Then
                            MsgBox("Não foi encontrado o item com código de tabela (29 - 1/3 de férias), se já existe o item criado apenas redefina o código de tabela para (29)!", vbInformation)
                            Exit Sub
                        End If

                        ' The earliest existing posting for this period, ordered by gozoinicial,
                        ' decides Integral. It is True only when that row's Integral column is
                        ' "Sim". With no earlier posting it is False.
                        Dim feriasLanLista As List(Of FeriasLancamento) = New FeriasLancamentoBusiness().FeriasLancamentoList(("select top 1 * from tbcontroleferiaslancamento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & benef.Codigo & " and aquisitivoinicial = '" & aquisitivoInicial & "' and aquisitivofinal = '" & aquisitivoFinal & "' order by gozoinicial"))
                        If feriasLanLista.Count > 0 Then
                            If feriasLanLista(0).Integral = "Sim" Then
                                Integral = True
                            Else
                                Integral = False
                            End If
                        Else
                            Integral = False
                        End If
                        Dim verificaGozo As Integer = 0
                        If Integral = False Then
                            ' When the period is not integral, verificaGozo becomes the sum of the
                            ' days already posted for it, with 0 when there are none. It reduces
                            ' the AFTAI10 hours below.
                            feriasLancamento = New FeriasLancamentoBusiness().SumFeriasLancamento("select isnull(SUM(Gozo),0) from tbcontroleferiaslancamento where codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and chapa = " & benef.Codigo & " and aquisitivoinicial = '" & aquisitivoInicial & "' and aquisitivofinal = '" & aquisitivoFinal & "'")
                            verificaGozo = feriasLancamento.Gozo
                        End If
                        ' Only the text before the first "-" in the concession type is stored as
                        ' TipoConcessao. For example, "A-B" stores "A".
                        Dim coletivoSEP = Split(tipoColetivoComboBox.Text, "-")
                        ' When the current balance is short, the days are split across this period
                        ' and the next one. For example, with SaldoC 10 and gozo 20, the first row
                        ' covers the start date through start+9 and the second covers start+10
                        ' through the final date. The second row's acquisition and limit dates are
                        ' moved one year on.
                        If SaldoC < gozoColetivoTextBox.Text Then
                            'AJUSTE PARA CASO O FUNCIONÁRIO NÃO TENHA SALDO NO PRIMEIRO PERÍODO AQUISITIVO.
                            Dim coletivoProximoAquisInicial As String = Format(DateAdd("yyyy", 1, aquisitivoInicial), "MM/dd/yyyy")
                            Dim coletivoProximoAquisFinal As String = Format(DateAdd("yyyy", 1, aquisitivoFinal), "MM/dd/yyyy")
                            Dim coletivoProximoLimite As String = Format(DateAdd("yyyy", 1, limitePag), "MM/dd/yyyy")

                            VerificaSaldoN(aquisitivoInicial, aquisitivoFinal, benef.Codigo)
                            ' The next period must hold the remainder. With gozo 20, SaldoC 10 and
                            ' SaldoN 8, the remainder is 10 and 8 is less, so the employee is
                            ' listed as lacking balance and skipped.
                            If SaldoN < gozoColetivoTextBox.Text - SaldoC Then
                                If mensagem = "" Then
                                    mensagem = benef.Codigo & "-" & benef.Nome
                                Else
                                    mensagem = mensagem & ", " & benef.Codigo & "-" & benef.Nome
                                End If
                                GoTo ProxFeriasColetivo
                            End If
                            ' With SaldoC at 0 the first-period row is not written, and all the
                            ' days go to the next period.
                            If SaldoC > 0 Then
                                If (New FeriasLancamentoBusiness).Insert("INSERT INTO TbControleFeriasLancamento(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Item, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, DataComunicacao, TipoConcessao, Integral,maquina,usuario,datahora,Portaria, coletivo) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & anoColetivo & ", " & sepColetivo & ", " & benef.Codigo & ", " & benef.DIGITO & ", " & ItemLanc & ", '" & aquisitivoInicial & "', '" & aquisitivoFinal & "', '" & TextoSql(Format(CDate(previsaoPagamentoTextBox.Text), "MM/dd/yyyy")) & "', " & 0 & ", " & 0 & ", '" & TextoSql(coletivoGozoInicial) & "', '" & Format(DateAdd("d", SaldoC - 1, inicioGozoColetivoTextBox.Text), "MM/dd/yyyy") & "', " & SaldoC & ", " & NumeroSql(pecuniaColetivoTextBox.Text) & ", '" & TextoSql(coletivoPrevisaoPagamento) & "', '" & TextoSql(coletivoDataConcessaoComunicanda) & "', '" & TextoSql(coletivoSEP(0)) & "','" & IIf(Integral, "", "Sim") & "','" & System.Environment.MachineName & "','" & [Shared].Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & TextoSql(portariaTextBox.Text) & "', 1)") = False Then
                                    MsgBox("Erro ao salvar!", vbCritical)
                                    Exit Sub
                                Else
                                    ' The AFTAI10 hours are 30 minus the days already posted. A
                                    ' verificaGozo of 0 gives 30, and 12 gives 18.
                                    If Integral = False Then
                                        Dim data_comp As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                                        If (New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, coletivo, Usuario, Maquina, Datahora) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & anoColetivo & ", " & sepColetivo & ", " & codTab & ", " & benef.Codigo & ", " & benef.DIGITO & ", " & 30 - verificaGozo & ", " & [Shared].Movimento & ", " & 29 & ", 1" & ",'" & [Shared].Usuario & "'" & ", '" & System.Environment.MachineName & "'" & ", '" & data_comp & "')")) = False Then
                                            MsgBox("Erro ao salvar!", vbCritical)
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If

                            ' The remaining days, gozo minus SaldoC, start the day after the first
                            ' part ends. Here the Integral column follows the pay-integral check
                            ' box instead of the earlier posting.
                            If (New FeriasLancamentoBusiness).Insert("INSERT INTO TbControleFeriasLancamento(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Item, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, DataComunicacao, TipoConcessao, Integral,maquina,usuario,datahora,Portaria, coletivo) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & anoColetivo & ", " & sepColetivo & ", " & benef.Codigo & ", " & benef.DIGITO & ", " & ItemLanc & ", '" & coletivoProximoAquisInicial & "', '" & coletivoProximoAquisFinal & "', '" & coletivoProximoLimite & "', " & 0 & ", " & 0 & ", '" & Format(DateAdd("d", SaldoC, inicioGozoColetivoTextBox.Text), "MM/dd/yyyy") & "', '" & TextoSql(coletivoGozoFinal) & "', " & gozoColetivoTextBox.Text - SaldoC & ", " & NumeroSql(pecuniaColetivoTextBox.Text) & ", '" & TextoSql(coletivoPrevisaoPagamento) & "', '" & TextoSql(coletivoDataConcessaoComunicanda) & "', '" & TextoSql(coletivoSEP(0)) & "','" & IIf(pagarIntegralColetivoCheckBox.Checked, "Sim", "") & "','" & System.Environment.MachineName & "','" & [Shared].Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & TextoSql(portariaTextBox.Text) & "', 1)") = False Then
                                MsgBox("Erro ao salvar!", vbCritical)
                                Exit Sub
                            Else
                                ' The next period's balance is updated here. The current period's
                                ' balance is updated after the branch, so both periods are
                                ' refreshed in a split.
                                AtualizaSaldoC(benef.Codigo, benef.DIGITO, coletivoProximoAquisInicial)
                                Dim data_comp1 As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                                ' The hours are 30 when pay-integral is checked, otherwise the
                                ' full requested days. This row is written without the Integral
                                ' test or the existing-row count used in the single-period branch.
                                If (New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, coletivo, Usuario, Maquina, Datahora) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & anoColetivo & ", " & sepColetivo & ", " & codTab & ", " & benef.Codigo & ", " & benef.DIGITO & ", " & IIf(pagarIntegralColetivoCheckBox.Checked = True, "30", NumeroSql(gozoColetivoTextBox.Text)) & ", " & [Shared].Movimento & ", " & 29 & ", 1" & ",'" & [Shared].Usuario & "'" & ", '" & System.Environment.MachineName & "'" & ", '" & data_comp1 & "')")) = False Then
                                    MsgBox("Erro ao salvar!", vbCritical)
                                    Exit Sub
                                End If
                            End If
                        Else
                            ' All the days are posted to the current period. The Integral column
                            ' is empty only when Integral is True and verificaGozo is 0. Since
                            ' verificaGozo is only filled when Integral is False, that reduces to
                            ' Integral being True.
                            If (New FeriasLancamentoBusiness).Insert("INSERT INTO TbControleFeriasLancamento(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Item, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, DataComunicacao, TipoConcessao, Integral,maquina,usuario,datahora,Portaria, coletivo) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & anoColetivo & ", " & sepColetivo & ", " & benef.Codigo & ", " & benef.DIGITO & ", " & ItemLanc & ", '" & aquisitivoInicial & "', '" & aquisitivoFinal & "', '" & TextoSql(Format(CDate(previsaoPagamentoTextBox.Text), "MM/dd/yyyy")) & "', " & 0 & ", " & 0 & ", '" & TextoSql(coletivoGozoInicial) & "', '" & TextoSql(coletivoGozoFinal) & "', " & NumeroSql(gozoColetivoTextBox.Text) & ", " & NumeroSql(pecuniaColetivoTextBox.Text) & ", '" & TextoSql(coletivoPrevisaoPagamento) & "', '" & TextoSql(coletivoDataConcessaoComunicanda) & "', '" & TextoSql(coletivoSEP(0)) & "','" & IIf(Integral = True And verificaGozo = 0, "", "Sim") & "','" & System.Environment.MachineName & "','" & [Shared].Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & TextoSql(portariaTextBox.Text) & "', 1)") = False Then
                                MsgBox("Erro ao salvar!", vbCritical)
                                Exit Sub
                            End If

                            If Integral = False Then
                                Dim AFTAI10Lista As Integer
                                ' A 1/3 row is added only if none with this item code exists for
                                ' the company, firm, year, month and employee. A second collective
                                ' posting in the same month adds no second row.
                                AFTAI10Lista = New ControleFeriasBusiness().ContarContFerias("Select count(*) from AFTAI10 where Codemp = " & [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano= " & anoColetivo & " and mes = " & sepColetivo & " and chapa = " & benef.Codigo & " and codvendes = " & codTab & "")

                                If AFTAI10Lista = 0 Then
                                    Dim data_comp2 As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                                    ' The hours are SaldoC when pay-integral is checked, otherwise
                                    ' the requested days.
                                    If (New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, coletivo, Usuario, Maquina, Datahora) VALUES (" & [Shared].Empresa & ", " & [Shared].Firma & ", " & anoColetivo & ", " & sepColetivo & ", " & codTab & ", " & benef.Codigo & ", " & benef.DIGITO & ", " & IIf(pagarIntegralColetivoCheckBox.Checked = True, SaldoC, NumeroSql(gozoColetivoTextBox.Text)) & ", " & [Shared].Movimento & ", " & 29 & ", 1" & ",'" & [Shared].Usuario & "'" & ", '" & System.Environment.MachineName & "'" & ", '" & data_comp2 & "')")) = False Then
                                        MsgBox("Erro ao salvar!", vbCritical)
                                        Exit Sub
                                    End If
                                End If

                            End If

                        End If

                    Else
                        MsgBox("Não está habilitado a opção de Lançamento de Férias Automático." & vbNewLine & "Para habilitar vá em Arquivos\Firmas\Geral.")
                        Exit Sub
                    End If
                    ' This runs for every employee that got through the branches. Employees sent
                    ' to the label by GoTo never reach it.
                    Call AtualizaSaldoC(benef.Codigo, benef.DIGITO, aquisitivoInicial)
                End If
ProxFeriasColetivo:
                ii = 15
            Next

            ' The lack-of-balance list is shown first. The success message follows even when every
            ' employee was skipped.
            If mensagem <> "" Then
                MsgBox("Lançamento não efetuado por falta de saldo para os seguintes funcionários: " & mensagem & "!", vbInformation)
            End If
            MsgBox("Lançamento de férias coletivo efetuado com sucesso!", vbInformation)
        Catch ex As Exception
            ' An exception, such as CDate on a malformed date, stops the loop at the current
            ' employee. Rows posted for earlier employees stay written.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The routines above read the employee from codigo; the screen's own one comes back.
            codigo = Val(codigoTextBox.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, turning a'b into
    ''' a''b. Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function TextoSql(valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' CDbl parses in the current culture and the result is written invariant, so "1,5" in a
    ''' comma-decimal culture becomes "1.5". Empty or non-numeric text throws an
    ''' InvalidCastException.
    ''' </summary>
    Private Shared Function NumeroSql(texto As String) As String
        Return CDbl(texto).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#End Region

End Class

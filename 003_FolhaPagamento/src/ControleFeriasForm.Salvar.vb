Imports FolhaPagamento.EnumHelper
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Menu
Imports System.Linq
Imports DevExpress.XtraEditors.Controls
Imports Enums_CYRAREL
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports System.Drawing.Printing
Imports Business


Partial Public Class ControleFeriasForm
    Inherits Form

    ''' <summary>
    ''' Saves the individual vacation entry in TbControleFeriasLancamento and posts its days to the
    ''' monthly payroll lines in AFTAI10. Each posting goes under the item found by table code: 34
    ''' for the secondary third, 29 for the third on gozo, 30 for the third on pecunia, and 31 for
    ''' pecunia. The labels PECUNIA, CPECUNIA and foradoif let branches skip postings. Every path
    ''' reaching foradoif refreshes the balance, reloads the entries and records the verification
    ''' flag. An Exit Sub after the entry is written leaves it saved but skips that refresh.
    ''' </summary>
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click

        ' Tab 1 holds the collective vacation, which GravaColetivo saves instead.
        If TabPrincipal.SelectedIndex = 1 Then
            GravaColetivo()
            Exit Sub
        End If

        Dim dias As Integer

        Dim vpec As Object
        Dim itemTercoSecundario As Integer
        Dim itemTerco As Object
        Dim char_der As String
        Dim vintegral As Object
        Dim vincrais As Integer

        ' The competence box holds month/year; prefixing day 01 gives the first day of the payment
        ' month. The CDate calls here run before any write, so an unreadable date in these boxes
        ' stops the save before the database is touched.
        Dim cpgto As String = "01" & "/" & competenciaCalculoTextBox.Text
        Dim aquisitivoInicial As String = Format(CDate(inicialAquisitivoTextBox.Text), "MM/dd/yyyy")
        Dim aquisitivoFinal As String = Format(CDate(finalAquisitivoTextBox.Text), "MM/dd/yyyy")
        Dim gozoInicial As String = Format(CDate(inicioGozoTextBox.Text), "MM/dd/yyyy")
        Dim gozoFinal As String = Format(CDate(finalGozoTextBox.Text), "MM/dd/yyyy")

        ' dpgto is MM/dd/yyyy, so its first two characters are the month. That month is stored in
        ' MES and used in every AFTAI10 filter below.
        Dim dpgto As String = Format(CDate(cpgto), "MM/dd/yyyy")
        ' A blank communication date stays Nothing, which concatenates as an empty string. The SQL
        ' then receives '' for DataComunicacao.
        Dim ddtcom As Object = If(dataComunicacaoTextBox.Text = "", Nothing, Replace(Format(CDate(dataComunicacaoTextBox.Text), "MM/dd/yyyy"), "'", "''"))
        Dim varmesp As String = Mid(dpgto, 1, 2)
        Dim varanop As Integer = Year(dpgto)
        Dim aferias As New FirmaBusiness
        Dim vfer As Object

        ' Informative entries skip both the automatic-posting check and the secondary-third block.
        ' They are saved further down but never posted to AFTAI10.
        If apenasInformativoCheckBox.CheckState = CheckState.Checked Then
        Else

            ' Automatic vacation posting must be enabled for the firm. Otherwise the click ends
            ' with nothing saved.
            vfer = aferias.VerificaFeriasAutomatica()
            If Not vfer = True Then
                MsgBox("Não está habilitado a opção de Lançamento de Férias Automático." & vbNewLine _
                       & "Para habilitar vá em Arquivos\Entidades\Cadastro de Firmas\Geral.")
                Exit Sub
            End If

            ' The secondary third is considered only when there are gozo days. It also requires
            ' company 43 with RAIS link 30.
            If Not gozoTextBox.Text = 0 Then
                If Empresa = 43 Then
                    vincrais = New ValoresBusiness().VerificaVinculoRais(codigo)

                    If Empresa = 43 And vincrais = 30 Then
                        itemTercoSecundario = New ItemBusiness().VerificaCODTAB(34)
                        ' Comparing an Integer with Nothing tests for 0. A missing table-34 item
                        ' therefore stops the save.
                        If itemTercoSecundario = Nothing Then
                            MsgBox("Não foi encontrado o item com código de tabela (34 - 1/3 de Férias (Secundário)), se já existe o item criado apenas redefina o código de tabela para (34)!", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        ' Looks up the entry for this employee, period start and gozo start to
                        ' choose between insert and update.
                        Dim tercoSecuandario = New FeriasLancamentoBusiness().GetFeriasLancamento1(codigo, CDate(inicialAquisitivoTextBox.Text), CDate(inicioGozoTextBox.Text))

                        If tercoSecuandario Is Nothing Then

                            ' TipoConcessao stores the combo text before its first hyphen, spaces
                            ' included.
                            Dim cbo As String() = Split(tipoComboBox.Text, "-")

                            ' Integral is stored as 'Sim' or blank; the integral check further
                            ' down reads it back on later saves.
                            If pagarIntegralCheckBox.CheckState = CheckState.Checked Then
                                vintegral = "Sim"
                            Else
                                vintegral = ""
                            End If
                            ' Faltas and Afastado are stored as 0 on the entry, and Item holds the
                            ' table-34 item code. Datahora uses an invariant ISO-style format so
                            ' it does not depend on the machine's culture.
                            Dim inserilancatipo As Boolean = New FeriasLancamentoBusiness().Insert("INSERT INTO TbControleFeriasLancamento" &
                                                                                        "(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Item, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, DataComunicacao, TipoConcessao, Integral,maquina,usuario,datahora,Portaria,Observacao)" &
                                                                                        " VALUES (" & Empresa & ", " & Firma & ", " & varanop & ", " & varmesp & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & itemTercoSecundario & ", '" & aquisitivoInicial & "', '" & aquisitivoFinal & "', '" & Replace(Format(CDate(limitePagamentoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "', " & 0 & ", " & 0 & ", '" & gozoInicial & "', '" & gozoFinal & "', '" & Replace(gozoTextBox.Text, "'", "''") & "', '" & Replace(pecuniaTextBox.Text, "'", "''") & "', " & "'" & dpgto & "', '" & ddtcom & "', '" & Replace(cbo(0), "'", "''") & "','" & vintegral & "','" & Environment.MachineName & "','" & Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(portariaTextBox.Text, "'", "''") & "','" & Replace(observacaoTextBox.Text, "'", "''") & "')")

                            If inserilancatipo = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        Else

                            Dim limitePagamento As DateTime = CDate(limitePagamentoTextBox.Text)
                            Dim cbo As String() = Split(tipoComboBox.Text, "-")
                            ' The update matches the period's row carrying the table-34 item, not
                            ' the gozo start.
                            Dim atualilanca As Boolean = New FeriasLancamentoBusiness().Update("Update TbControleFeriasLancamento set LimitePagamento = '" & Format(CDate(limitePagamentoTextBox.Text), "MM/dd/yyyy") & "', FALTASINJUSTIFICADAS = " & 0 & ", AFASTADO = " & 0 & ", GozoInicial = '" & gozoInicial & "', GozoFinal = '" & gozoFinal & "', Gozo = '" & Replace(gozoTextBox.Text, "'", "''") & "', Pecunia = '" & Replace(pecuniaTextBox.Text, "'", "''") & "'," _
                                                                                             & " DataPagamento = '" & dpgto & "', DataComunicacao = '" & ddtcom & "', TipoConcessao = '" & Replace(cbo(0), "'", "''") & "',maquina='" & Environment.MachineName & "' ,usuario='" & Usuario & "',datahora='" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', Portaria = '" & Replace(portariaTextBox.Text, "'", "''") & "', Observacao = '" & Replace(observacaoTextBox.Text, "'", "''") & "'" _
                                                                                             & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = '" & Replace(codigoTextBox.Text, "'", "''") & "' AND AQUISITIVOINICIAL = '" & aquisitivoInicial & "' and Item = " & itemTercoSecundario & "")

                            If atualilanca = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                                Exit Sub
                            End If

                        End If

                        ' Reads any table-34 lines already posted for this employee and payment
                        ' month.
                        LancamentoMensalList = New LancamentoMensalBusiness().LancamentoList("SELECT * FROM AFTAI10 WHERE CODEMP = " & Empresa &
                                                                                            " AND CODFIRMA = " & Firma &
                                                                                            " AND ANO = " & varanop &
                                                                                            " AND MES = " & varmesp &
                                                                                            " AND CHAPA = " & codigo &
                                                                                            " AND CODVENDES = " & itemTercoSecundario &
                                                                                            " AND CODTAB = 34")
                        If LancamentoMensalList.Count > 0 Then
                            ' Existing table-34 lines are removed first so the insert below
                            ' replaces them instead of adding a second line. The delete filters on
                            ' movement and table code, not on the item.
                            Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("Delete FROM AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                                                                                                                    " and ANO = " & varanop &
                                                                                                                    " AND MES = " & varmesp &
                                                                                                                    " and CHAPA = " & codigo &
                                                                                                                    " AND MOVTO = " & Movimento &
                                                                                                                     " AND CODTAB = 34")

                            If deletabuscalanc = False Then
                                MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End If

                        ' HVENDES receives the gozo days. With zero days the month keeps no
                        ' table-34 line.
                        dias = CType(gozoTextBox.Text, Integer)
                        If Not dias = 0 Then

                            Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                            Dim inseriu As Boolean = New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora)" &
                                                                                           "VALUES(" & Empresa & ", " & Firma & ", " & varanop & ", " & varmesp & ", " & itemTercoSecundario & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & Replace(dias, ",", ".") & ", " & Movimento & ", " & 34 & "," & "'" & Usuario & "', " & "'" & Environment.MachineName & "', " & "'" & dataHora & "')")
                            If inseriu = False Then
                                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                                Exit Sub
                            End If

                        End If

                    End If

                End If
            End If

            ' vincrais is set only inside the gozo block above, so for informative or zero-gozo
            ' saves it stays 0 and this jump is not taken. For company 43 with link 30, the
            ' table-29 third is skipped and control goes straight to the pecunia items.
            If Empresa = 43 Then
                If Empresa = 43 And vincrais = 30 Then GoTo PECUNIA
            End If

            ' The table-29 item must exist before anything else is written on this path.
            itemTerco = New ItemBusiness().VerificaCODTAB(29)
            If itemTerco = 0 Then
                MsgBox("Não foi encontrado o item com código de tabela (29 - 1/3 de férias), se já existe o item criado apenas redefina o código de tabela para (29)!", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Item is a form field. It keeps the table-29 code for the postings below until
            ' PECUNIA and CPECUNIA replace it.
            Item = itemTerco

            ' On a new save (not Alteracao), an integral payment is accepted only for a period
            ' with no entries yet. Otherwise the click ends with nothing saved and no message.
            If pagarIntegralCheckBox.CheckState = CheckState.Checked And Not operacao = OperacaoNet.Alteracao Then
                feriasLancamentoList = New FeriasLancamentoBusiness().FeriasLancamentoList("SELECT * FROM TbControleFeriasLancamento WHERE CODEMP = " & Empresa & " And CODFIRMA = " & Firma & " And chapa = " & codigo & " And AQUISITIVOINICIAL = '" & aquisitivoInicial & "'")
                If feriasLancamentoList.Count > 0 Then
                    Exit Sub
                End If
            End If

            feriasLancamentoList.Clear()
            ' An entry already marked Integral = 'Sim' means the whole third was paid for this
            ' period.
            feriasLancamentoList = New FeriasLancamentoBusiness().FeriasLancamentoList("SELECT * FROM TbControleFeriasLancamento WHERE CODEMP = " & Empresa & " And CODFIRMA = " & Firma & " And chapa = " & codigo & " And AQUISITIVOINICIAL = '" & aquisitivoInicial & "' And integral = 'Sim'")
            ' New saves then still record the entry, but with Integral blank and no table-29
            ' posting. Editing (Alteracao) skips this block and follows the normal path.
            If feriasLancamentoList.Count > 0 And Not operacao = OperacaoNet.Alteracao Then
                MsgBox("Já foi pago 1/3 de férias integral para esse período aquisitivo. " & vbNewLine & "Não será efetuado lançamento para 1/3 de férias.", MsgBoxStyle.Information)

                ' The existing entry is found by period start and gozo start to choose between
                ' insert and update.
                Dim listalanca As List(Of FeriasLancamento) = New FeriasLancamentoBusiness().FeriasLancamentoList("SELECT * FROM TbControleFeriasLancamento WHERE CODEMP = " & Empresa &
                                                                                                                  " And CODFIRMA = " & Firma &
                                                                                                                   " And chapa = " & codigo &
                                                                                                                   " And AQUISITIVOINICIAL = '" & aquisitivoInicial &
                                                                                                                   "' and GozoInicial = '" & gozoInicial & "'")

                If listalanca.Count = 0 Then
                    vintegral = ""
                    Dim cbo As String() = Split(tipoComboBox.Text, "-")

                    Dim inserilancatipo As Boolean = New FeriasLancamentoBusiness().Insert("INSERT INTO TbControleFeriasLancamento" &
                                                                                    "(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Item, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, DataComunicacao, TipoConcessao, Integral,maquina,usuario,datahora,Portaria,Observacao)" &
                                                                                    " VALUES (" & Empresa & ", " & Firma & ", " & varanop & ", " & varmesp & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & itemTerco & ", '" & aquisitivoInicial & "', '" & aquisitivoFinal & "', '" & Replace(Format(CDate(limitePagamentoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "', " & 0 & ", " & 0 & ", '" & gozoInicial & "', '" & gozoFinal & "', '" & Replace(gozoTextBox.Text, "'", "''") & "', '" & Replace(pecuniaTextBox.Text, "'", "''") & "', " & "'" & dpgto & "', '" & ddtcom & "', '" & Replace(cbo(0), "'", "''") & "','" & vintegral & "','" & Environment.MachineName & "','" & Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(portariaTextBox.Text, "'", "''") & "','" & Replace(observacaoTextBox.Text, "'", "''") & "')")

                    If inserilancatipo = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                Else

                    Dim limitePagamento As DateTime = CDate(limitePagamentoTextBox.Text)
                    Dim cbo As String() = Split(tipoComboBox.Text, "-")

                    ' The update matches the period's row carrying the table-29 item.
                    Dim atualilanca As Boolean = New FeriasLancamentoBusiness().Update("Update TbControleFeriasLancamento set LimitePagamento = '" & Format(CDate(limitePagamentoTextBox.Text), "MM/dd/yyyy") & "', FALTASINJUSTIFICADAS = " & 0 & ", AFASTADO = " & 0 & ", GozoInicial = '" & gozoInicial & "', GozoFinal = '" & gozoFinal & "', Gozo = '" & Replace(gozoTextBox.Text, "'", "''") & "', Pecunia = '" & Replace(pecuniaTextBox.Text, "'", "''") & "'," _
                                                                                     & " DataPagamento = '" & dpgto & "', DataComunicacao = '" & ddtcom & "', TipoConcessao = '" & Replace(cbo(0), "'", "''") & "', maquina='" & Environment.MachineName & "' ,usuario='" & Usuario & "',datahora='" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', Portaria = '" & Replace(portariaTextBox.Text, "'", "''") & "', Observacao = '" & Replace(observacaoTextBox.Text, "'", "''") & "'" _
                                                                                     & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = '" & Replace(codigoTextBox.Text, "'", "''") & "' AND AQUISITIVOINICIAL = '" & aquisitivoInicial & "' and Item = " & itemTerco & "")

                    If atualilanca = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                End If

                ' With only pecunia days, the jump to CPECUNIA posts table 31 and skips table 30,
                ' since the third was already paid. In every other case no posting is made, and
                ' control goes straight to the refresh.
                If pecuniaTextBox.Text <> "0" And gozoTextBox.Text = "0" Then GoTo CPECUNIA
                GoTo foradoif
            End If
        End If

        feriasLancamentoList.Clear()
        ' Normal path. The entry is identified by period start and gozo start: a match is updated,
        ' and no match means an insert.
        feriasLancamentoList = New FeriasLancamentoBusiness().FeriasLancamentoList("SELECT * FROM TbControleFeriasLancamento " &
                                                                                   "WHERE CODEMP = " & Empresa &
                                                                                   " And CODFIRMA = " & Firma &
                                                                                   " And chapa = " & codigo &
                                                                                   " And AQUISITIVOINICIAL = '" & aquisitivoInicial &
                                                                                   "' and GozoInicial = '" & gozoInicial & "'")
        If feriasLancamentoList.Count = 0 Then

            If pagarIntegralCheckBox.CheckState = CheckState.Checked Then
                vintegral = "Sim"
            Else
                vintegral = ""
            End If

            Dim cbo As String() = Split(tipoComboBox.Text, "-")

            ' Same column layout as the other inserts. Item here is the table-29 code.
            Dim inserilancatipo As Boolean = New FeriasLancamentoBusiness().Insert("INSERT INTO TbControleFeriasLancamento" &
                                                                                        "(CODEMP, CODFIRMA, ANO, MES, CHAPA, DIGITO, Item, AQUISITIVOINICIAL, AQUISITIVOFINAL, LIMITEPAGAMENTO, FALTASINJUSTIFICADAS, AFASTADO, GozoInicial, GozoFinal, Gozo, Pecunia, DataPagamento, DataComunicacao, TipoConcessao, Integral,maquina,usuario,datahora,Portaria,Observacao)" &
                                                                                        " VALUES (" & Empresa & ", " & Firma & ", " & varanop & ", " & varmesp & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & itemTerco & ", '" & aquisitivoInicial & "', '" & aquisitivoFinal & "', '" & Replace(Format(CDate(limitePagamentoTextBox.Text), "MM/dd/yyyy"), "'", "''") & "', " & 0 & ", " & 0 & ", '" & gozoInicial & "', '" & gozoFinal & "', '" & Replace(gozoTextBox.Text, "'", "''") & "', '" & Replace(pecuniaTextBox.Text, "'", "''") & "', " & "'" & dpgto & "', '" & ddtcom & "', '" & Replace(cbo(0), "'", "''") & "','" & vintegral & "','" & Environment.MachineName & "','" & Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(portariaTextBox.Text, "'", "''") & "','" & Replace(observacaoTextBox.Text, "'", "''") & "')")

            If inserilancatipo = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Else
            Dim limitePagamento As DateTime = CDate(limitePagamentoTextBox.Text)
            Dim cbo As String() = Split(tipoComboBox.Text, "-")

            ' The update matches on the table-29 item within the period, like the one in the
            ' integral branch.
            Dim atualilanca As Boolean = New FeriasLancamentoBusiness().Update("Update TbControleFeriasLancamento set LimitePagamento = '" & Format(CDate(limitePagamentoTextBox.Text), "MM/dd/yyyy") & "', FALTASINJUSTIFICADAS = " & 0 & ", AFASTADO = " & 0 & ", GozoInicial = '" & gozoInicial & "', GozoFinal = '" & gozoFinal & "', Gozo = '" & Replace(gozoTextBox.Text, "'", "''") & "', Pecunia = '" & Replace(pecuniaTextBox.Text, "'", "''") & "'," _
                                                                             & " DataPagamento = '" & dpgto & "', DataComunicacao = '" & ddtcom & "', TipoConcessao = '" & Replace(cbo(0), "'", "''") & "',maquina='" & Environment.MachineName & "' ,usuario='" & Usuario & "',datahora='" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', Portaria = '" & Replace(portariaTextBox.Text, "'", "''") & "', Observacao = '" & Replace(observacaoTextBox.Text, "'", "''") & "'" _
                                                                             & " WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = '" & Replace(codigoTextBox.Text, "'", "''") & "' AND AQUISITIVOINICIAL = '" & aquisitivoInicial & "' and Item = " & itemTerco & "")

            If atualilanca = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Exit Sub
            End If

        End If

        ' Informative entries stop here, after the entry is saved, without any AFTAI10 line.
        If apenasInformativoCheckBox.CheckState = CheckState.Checked Then
            GoTo foradoif
        End If
        ' Both sides are six-digit yyyyMM strings, with Mes padded to two digits, so the text
        ' comparison orders them like dates. A payment month before the current payroll month gets
        ' no posting.
        If Format(CDate(cpgto), "yyyyMM") < CStr([Shared].Ano) & Format([Shared].Mes, "0#") Then
            MsgBox("Competência Pagamento menor que a competência atual." & vbNewLine & "O lançamento automático não será efetuado.", MsgBoxStyle.Information)
            GoTo foradoif
        End If

        LancamentoMensalList.Clear()
        ' An existing table-29 line for the payment month leads to the combine prompt. Otherwise
        ' the first-posting path at the Else runs.
        LancamentoMensalList = New LancamentoMensalBusiness().LancamentoList("SELECT * FROM AFTAI10 WHERE CODEMP = " & Empresa &
                                                                            " AND CODFIRMA = " & Firma &
                                                                            " AND ANO = " & varanop &
                                                                            " AND MES = " & varmesp &
                                                                            " AND CHAPA = " & codigo &
                                                                            " AND CODVENDES = " & Item &
                                                                            " AND CODTAB = 29"
                                                                            )

        If LancamentoMensalList.Count > 0 Then

            ' The sum covers every entry of the employee with this month, year and payment date,
            ' including the one just saved. It is therefore the combined total offered to the
            ' user. Example: an earlier entry of 10 gozo days and this one of 15 give 25.
            feriasLancamento = New FeriasLancamentoBusiness().SumFeriasLancamento("SELECT sum(gozo), sum(pecunia) FROM TbControleFeriasLancamento" &
                                                                                " WHERE CODEMP = " & Empresa &
                                                                                " And CODFIRMA = " & Firma &
                                                                                 " And chapa = " & codigo &
                                                                                 " and Mes = " & varmesp &
                                                                                 " and Ano = " & varanop &
                                                                                 " and datapagamento = '" & dpgto & "'")
            Dim F As MsgBoxResult
            F = MsgBox("Já existe lançamento anterior. Total será de " & feriasLancamento.Gozo & " dias de férias. Deseja continuar?",
                       MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                        "Exclusão de Lançamento")

            ' Either answer deletes the month's table-29 lines. Yes posts the combined total; No
            ' posts only this entry's gozo days.
            If F = MsgBoxResult.Yes Then
                dias = feriasLancamento.Gozo
                ' A combined total above 30 stops the save here, with the entry already written
                ' and the balance not refreshed.
                If dias > 30 Then
                    MsgBox("Não foi possível incorporar. Total de " & dias & " dias de férias. Não pode ultrapassar 30 dias.", MsgBoxStyle.Information)
                    Exit Sub
                End If

                Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("delete from AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                                                                                         " and ANO = " & varanop &
                                                                                         " AND MES = " & varmesp &
                                                                                         " and CHAPA = " & codigo &
                                                                                         " AND MOVTO = " & Movimento &
                                                                                         " AND CODTAB = 29")

                If deletabuscalanc = False Then
                    MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Else
                Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("delete from AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                                                                                         " and ANO = " & varanop &
                                                                                         " AND MES = " & varmesp &
                                                                                         " and CHAPA = " & codigo &
                                                                                         " AND MOVTO = " & Movimento &
                                                                                         " AND CODTAB = 29")

                If deletabuscalanc = False Then
                    MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                dias = CType(gozoTextBox.Text, Integer)
            End If

            ' Zero days leave the month with no table-29 line after the delete above.
            If Not dias = 0 Then

                Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                ' One line replaces whatever was deleted, with HVENDES holding the days and CODTAB
                ' 29.
                Dim inseriu As Boolean = New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora) VALUES (" & Empresa & ", " &
                                             Firma & ", " & varanop & ", " & varmesp & ", " & Item & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & Replace(dias, ",", ".") & ", " & Movimento & ", " & 29 & ",'" & Usuario &
                                              "', '" & Environment.MachineName & "', '" & dataHora & "')")
                If inseriu = False Then
                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If

        Else

            ' This is the first table-29 posting for the month. tgs adds the gozo and pecunia
            ' boxes to test for a full 30 days.
            Dim tgs As Integer = CType(gozoTextBox.Text, Integer) + CType(pecuniaTextBox.Text, Integer)

            ' An integral third whose gozo plus pecunia is not 30 asks for confirmation. On Yes,
            ' dias is taken from the focused grid row's Aquisitivofinal cell: less pecunia when
            ' pecunia is set, otherwise raised to at least 30. On No, or without integral, the
            ' gozo days are posted.
            If pagarIntegralCheckBox.CheckState = CheckState.Checked And Not tgs = 30 Then
                If MsgBox("Tem certeza que deseja efetuar o pagamento integral para 1/3 de férias?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    If Not pecuniaTextBox.Text = 0 Then
                        AqFim = controleGridView.GetFocusedRowCellValue("Aquisitivofinal")
                        dias = AqFim - pecuniaTextBox.Text
                    Else
                        dias = controleGridView.GetFocusedRowCellValue("Aquisitivofinal")
                        If dias < 30 Then
                            dias = 30
                        End If
                    End If
                Else
                    dias = CType(gozoTextBox.Text, Integer)
                End If
            Else
                dias = CType(gozoTextBox.Text, Integer)
            End If

            ' These recompute the same month and year from dpgto.
            varmesp = Mid(dpgto, 1, 2)
            varanop = Year(dpgto)
            ' Month and year are compared separately with the current payroll ones, so both must
            ' be at or after them for a posting to happen. Zero days also skip it.
            If Not dias = 0 And (varmesp >= [Shared].Mes And varanop >= [Shared].Ano) Then
                LancamentoMensalList.Clear()
                LancamentoMensalList = New LancamentoMensalBusiness().LancamentoList("Select * from AFTAI10 where codemp = " & Empresa & " and codfirma = " & Firma & " and ano =  " & varanop & " and mes = " & varmesp & " and CodVendes = " & Item & " and chapa = " & codigo & ""
                                                                                   )
                If LancamentoMensalList.Count > 0 Then

                    ' Any line for this item in the month is removed, whatever its table code,
                    ' before the new line is inserted.
                    Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("Delete from AFTAI10 where codemp = " & Empresa & " and codfirma = " & Firma & " and ano =  " & varanop & " and mes = " & varmesp & " and CodVendes = " & Item & " and chapa = " & codigo & "")

                    If deletabuscalanc = False Then
                        MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                End If
                Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                Dim inclhist As Boolean
                inclhist = New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora) VALUES (" & Empresa & ", " & Firma & ", " & varanop & ", " & varmesp & ", " & Item & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & Replace(dias, ",", ".") & ", " & Movimento & ", " & 29 & ",'" & Usuario & "', '" & Environment.MachineName & "', '" & dataHora & "')")
                If inclhist = False Then
                    MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
        End If

' Second posting stage, for table 30. It is reached in sequence, or directly for company 43 with
' link 30.
PECUNIA:
        ' char_der = "S" marks that the user agreed below to post the combined pecunia total.
        ' CPECUNIA then reuses that total for table 31 without asking again. It is cleared here so
        ' a stale value can't carry over.
        char_der = ""

        ' The pecunia items are posted only when the pecunia box is not 0.
        If Not pecuniaTextBox.Text = 0 Or vpec <> 0 Then

            ' Item switches to the table-30 code for this stage.
            Item = New ItemBusiness().VerificaCODTAB(30)
            If Item = 0 Then
                MsgBox("Não foi encontrado o item com código de tabela (30 - 1/3 de férias em pecúnia), se já existe o item criado apenas redefina o código de tabela para (30)!", MsgBoxStyle.Information)
                Exit Sub
            End If

            LancamentoMensalList.Clear()
            ' Reads any table-30 lines already posted for this employee and payment month.
            LancamentoMensalList = New LancamentoMensalBusiness().LancamentoList("SELECT * FROM AFTAI10 WHERE CODEMP = " & Empresa &
                                                        " AND CODFIRMA = " & Firma &
                                                        " AND ANO = " & varanop &
                                                        " AND MES = " & varmesp &
                                                        " AND CHAPA = " & codigo &
                                                        " AND CODVENDES = " & Item &
                                                        " AND CODTAB = 30"
                                                        )

            If LancamentoMensalList.Count > 0 Then

                ' Same sum as the table-29 step, but its Pecunia column is used. Example: 5
                ' pecunia days on an earlier entry and 5 on this one give 10.
                feriasLancamento = New FeriasLancamentoBusiness().SumFeriasLancamento("SELECT sum(gozo), sum(pecunia) FROM TbControleFeriasLancamento" &
                                                                                " WHERE CODEMP = " & Empresa &
                                                                                " And CODFIRMA = " & Firma &
                                                                                 " And chapa = " & codigo &
                                                                                 " and Mes = " & varmesp &
                                                                                 " and Ano = " & varanop &
                                                                                 " and datapagamento = '" & dpgto & "'")

                Dim F As MsgBoxResult
                F = MsgBox("Total de " & feriasLancamento.Pecunia & " dias de férias em pecúnia para esse movimento. Deseja continuar?",
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                            "Exclusão de Lançamento")

                ' Yes posts the combined pecunia total and flags it for table 31.
                If F = MsgBoxResult.Yes Then
                    char_der = "S"
                    dias = feriasLancamento.Pecunia
                    ' A combined pecunia total above 30 stops the save with the entry already
                    ' written.
                    If dias > 30 Then
                        MsgBox("Não foi possível incorporar. Total de " & dias & " dias de pecúnia. Não pode ultrapassar 30 dias.", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("delete from AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                                                                                         " and ANO = " & varanop &
                                                                                         " AND MES = " & varmesp &
                                                                                         " and CHAPA = " & codigo &
                                                                                         " AND MOVTO = " & Movimento &
                                                                                         " AND CODTAB = 30")

                    If deletabuscalanc = False Then
                        MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                Else
                    ' No removes the month's table-30 lines and posts only this entry's pecunia
                    ' days.
                    Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("delete from AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                                                                                             " and ANO = " & varanop &
                                                                                             " AND MES = " & varmesp &
                                                                                             " and CHAPA = " & codigo &
                                                                                             " AND MOVTO = " & Movimento &
                                                                                             " AND CODTAB = 30")

                    If deletabuscalanc = False Then
                        MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    dias = CType(pecuniaTextBox.Text, Integer)
                End If
                If Not dias = 0 Then

                    Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                    ' HVENDES holds the pecunia days under CODTAB 30.
                    Dim inseriu As Boolean = New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora)" _
                                                                                   & " VALUES (" & Empresa & ", " & Firma & ", " & varanop & ", " & varmesp & ", " & Item & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & Replace(dias, ",", ".") & ", " & Movimento & ", " & 30 & ",'" & Usuario & "', '" & Environment.MachineName & "', '" & dataHora & "')")
                    If inseriu = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If

            Else

                ' First table-30 posting for the month: the pecunia box is used as typed.
                dias = CType(pecuniaTextBox.Text, Integer)
                If Not dias = 0 Then

                    Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                    Dim inseriu As Boolean = New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora) VALUES (" & Empresa & ", " &
                                                                        Firma & ", " & varanop & ", " & varmesp & ", " & Item & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & Replace(dias, ",", ".") & ", " & Movimento & ", " & 30 & "," &
                                                                        "'" & Usuario & "', " & "'" & Environment.MachineName & "', " & "'" & dataHora & "')")
                    If inseriu = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
            End If
        End If

' Third posting stage, for table 31. When reached directly from the integral branch, char_der was
' never set to "S", so table 31 takes the pecunia typed on the form.
CPECUNIA:

        If Not pecuniaTextBox.Text = 0 Or vpec <> 0 Then

            ' Item switches to the table-31 code.
            Item = New ItemBusiness().VerificaCODTAB(31)
            If Item = 0 Then
                MsgBox("Não foi encontrado o item com código de tabela (31 - Férias em pecúnia), se já existe o item criado apenas redefina o código de tabela para (31)!", MsgBoxStyle.Information)
                Exit Sub
            End If

            LancamentoMensalList.Clear()
            ' Reads any table-31 lines already posted for this employee and payment month.
            LancamentoMensalList = New LancamentoMensalBusiness().LancamentoList("SELECT * FROM AFTAI10 WHERE CODEMP = " & Empresa &
                                                        " AND CODFIRMA = " & Firma &
                                                        " AND ANO = " & varanop &
                                                        " AND MES = " & varmesp &
                                                        " AND CHAPA = " & codigo &
                                                        " AND CODVENDES = " & Item &
                                                        " AND CODTAB = 31")

            If LancamentoMensalList.Count > 0 Then

                ' Reuses feriasLancamento from the table-30 step. char_der is "S" only right after
                ' that sum was read, so the value is current.
                If char_der = "S" Then
                    dias = feriasLancamento.Pecunia
                    ' The same 30-day ceiling applies to the combined pecunia posted under table
                    ' 31.
                    If dias > 30 Then
                        MsgBox("Não foi possível incorporar. Total de " & dias & " dias de pecúnia. Não pode ultrapassar 30 dias.", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("delete from AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                                                                                         " and ANO = " & varanop &
                                                                                         " AND MES = " & varmesp &
                                                                                         " and CHAPA = " & codigo &
                                                                                         " AND MOVTO = " & Movimento &
                                                                                         " AND CODTAB = 31")

                    If deletabuscalanc = False Then
                        MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                Else
                    ' Without the combine flag, the month's table-31 lines are replaced by this
                    ' entry's pecunia days.
                    Dim deletabuscalanc As Boolean = New LancamentoMensalBusiness().DeleteCF("delete from AFTAI10 where CODEMP = " & Empresa & " AND CODFIRMA = " & Firma &
                                                                                             " and ANO = " & varanop &
                                                                                             " AND MES = " & varmesp &
                                                                                             " and CHAPA = " & codigo &
                                                                                             " AND MOVTO = " & Movimento &
                                                                                             " AND CODTAB = 31")

                    If deletabuscalanc = False Then
                        MsgBox("Erro ao Deletar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    dias = CType(pecuniaTextBox.Text, Integer)
                End If

                If Not dias = 0 Then

                    Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                    ' HVENDES holds the pecunia days under CODTAB 31.
                    Dim inseriu As Boolean = New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora) VALUES (" & Empresa &
                                      ", " & Firma & ", " & varanop & ", " & varmesp & ", " & Item & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & Replace(dias, ",", ".") & ", " & Movimento & ", " & 31 & "," &
                                       "'" & Usuario & "', " & "'" & Environment.MachineName & "', " & "'" & dataHora & "')")

                    If inseriu = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If

            Else
                ' First table-31 posting for the month: the pecunia box is used as typed.
                dias = CType(pecuniaTextBox.Text, Integer)
                If Not dias = 0 Then

                    Dim dataHora As String = Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                    Dim inseriu As Boolean = New LancamentoMensalBusiness().InsertCF("INSERT INTO AFTAI10(CODEMP, CODFIRMA, ANO, MES, CODVENDES, CHAPA, DIGITO, HVENDES, MOVTO, CODTAB, Usuario, Maquina, Datahora) VALUES (" & Empresa & ", " &
                           Firma & ", " & varanop & ", " & varmesp & ", " & Item & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "', " & Replace(dias, ",", ".") & ", " & Movimento & ", " & 31 & "," &
                           "'" & Usuario & "', " & "'" & Environment.MachineName & "', " & "'" & dataHora & "')")

                    If inseriu = False Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                End If
            End If
        End If

foradoif:

        ' AtualizaSaldo recomputes the period balance from the saved entries. LerLancamento then
        ' reloads the entries for the period shown.
        AtualizaSaldo()

        LerLancamento(codigo, CDate(inicialAquisitivoTextBox.Text), CDate(finalAquisitivoTextBox.Text))


        ' The verification row is written only while the box is checked. Unchecking it leaves an
        ' existing row as it was.
        If verificadoCheckBox.CheckState = CheckState.Checked Then

            Dim quantidadeVerificacao As Integer
            Dim conf As Boolean
            ' There is one verification row per employee: it is updated when present and inserted
            ' otherwise.
            quantidadeVerificacao = New ControleFeriasVerificacaoBusiness().VerificaControleFeriasVerificacao(codigo)
            If quantidadeVerificacao > 0 Then
                ' Verificado receives the CheckState value, which is 1 for Checked.
                conf = New ControleFeriasVerificacaoBusiness().UpdateCF("update ControleFeriasVerificacao set Verificado =  " & verificadoCheckBox.CheckState & " , DataVerificacao = '" & Replace(dataVerificadoTextBox.Text, "'", "''") & "', maquina='" & Environment.MachineName & "' ,usuario='" & Usuario & "',datahora='" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' WHERE CODEMP = " & Empresa & " AND CODFIRMA = " & Firma & " AND CHAPA = '" & Replace(codigoTextBox.Text, "'", "''") & "'")

            Else
                conf = New ControleFeriasVerificacaoBusiness().InsertCF("INSERT INTO ControleFeriasVerificacao (CODEMP, CODFIRMA, CHAPA, DIGITO, Verificado, DataVerificacao,maquina,usuario,datahora) VALUES (" & Empresa & ", " & Firma & ", " & codigo & ", '" & Replace(digitoTextBox.Text, "'", "''") & "'," & verificadoCheckBox.CheckState & ", '" & Replace(dataVerificadoTextBox.Text, "'", "''") & "','" & Environment.MachineName & "','" & Usuario & "','" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "')")

            End If

            If conf = False Then
                MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                Exit Sub
            End If

        End If

        ' Trava(Botoes.Inicio) runs only when the whole save got through.
        Trava(Botoes.Inicio)

    End Sub


End Class

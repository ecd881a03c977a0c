' Checks the print filters on the payroll receipt form and then produces payslips or receipts for
' the chosen competência. Output goes one of two ways: dot-matrix routines print directly, or a
' Stimulsoft .mrt template is loaded from a fixed folder and bound to lists in a preview. The
' click handler reads form state filled elsewhere in the class (Ano, Mes, TipoCalc, TipoRecibo and
' the receipt lists). It writes MesAtual, AnoAtual, WkErro, WkEncerrado1 and the holerith settings
' back into that state. The order is fixed: input checks, then Verifica, then the holerith
' settings lookup, then a generator call, and only then template loading, data registration,
' Compile and Show. A disabled window and a wait form surround the slow work, and the code
' restores the window before it shows a missing-brasão or missing-template message.
Imports Business
Imports Stimulsoft.Report.Components

Partial Public Class ReciboPagamentoForm
    Inherits Form

    ''' <summary>
    ''' Click handler for the print button. The input checks below show a message and end the click
    ''' without printing, either through Exit Sub or by falling to the end of the If chain. When the
    ''' checks pass, the result is a matricial print run, a Stimulsoft preview of the selected
    ''' template, or the estagiário receipt preview.
    ''' </summary>
    Private Sub imprimirButton_Click(sender As System.Object, e As System.EventArgs) Handles imprimirButton.Click

        ' The report object is created here for the whole handler. Only the recibo branch and the
        ' estagiário branch load a template into it; the matricial holerith paths never touch it.
        Dim Relatorio1 As New Stimulsoft.Report.StiReport()
        ' Company data for the receipt is fetched for Ano and Mes before any input check, so this
        ' call runs even when the click later stops on a validation message. Both report paths
        ' register it under the name Firma just before Compile.
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirmaRecibo(Ano, Mes)
        Dim WkControleHolerith As Integer


        'Pega o mes atual como String
        MesAtual = MonthName(Mes)
        ' Capitalises the first character of the month name from MonthName, which follows the
        ' current culture. Under a Portuguese culture, Mes = 3 gives "março", and this turns it
        ' into "Março". Substring(1, Length - 1) is everything after the first character. Mes must
        ' be a month number that MonthName accepts.
        MesAtual = MesAtual.Chars(0).ToString.ToUpper & MesAtual.Substring(1, MesAtual.Length - 1)

        ' AnoAtual and MesAtual are class-level fields set here. The type "13" blocks further down
        ' declare local Integers with the same names, which hide these fields inside those blocks.
        AnoAtual = Ano

        'Inicializa variavel de erro
        WkErro = False

        'Validar campo Tipo Calculo
        If tipoCalculoComboBox.Text = "" Then
            ' An empty calculation type shows this message and focuses the combo. The Else that
            ' follows holds the rest of the handler, so nothing else runs on this click.
            MsgBox("Tipo de cálculo inválido.", MsgBoxStyle.Information, "Folha de Pagamento")
            tipoCalculoComboBox.Focus()

        Else

            'Valida se a competência informada está já encerrada
            Dim encerrado As Object = New Business.MovimentoBusiness().VerificaEncerrado(Ano, Mes)

            'Verifica resultado
            If Not encerrado Is Nothing Then

                ' encerrado is an Object, so this comparison is late-bound against whatever
                ' VerificaEncerrado returned. "S" marks the competência as closed and "N" as open.
                ' A non-Nothing value that is neither leaves WkEncerrado1 unchanged, while Nothing
                ' sets it to False below.
                If encerrado = "S" Then
                    WkEncerrado1 = True

                ElseIf encerrado = "N" Then
                    WkEncerrado1 = False

                End If

            Else
                ' When no status comes back, the competência is treated as open, so the
                ' confirmation prompt below is shown.
                WkEncerrado1 = False
            End If

            'Pergunta se vai imprimir recibo de competência que ainda está aberta
            If WkEncerrado1 = False Then

                ' Answering No ends the click before any employee, section or function filter is
                ' checked. Answering Yes goes on with printing for a competência that is still
                ' open.
                If MsgBox("Deseja realmente gerar o holerith/recibo da competência ainda aberta?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Exit Sub

                End If

            End If


            'Validar campo Funcionário
            If funcionarioInicialTextBox.Text <> "" Or funcionarioFinalTextBox.Text <> "" Then

                ' The tests look at the description boxes next to the code boxes. If either
                ' employee code is filled, both descriptions must be non-empty. For example,
                ' typing only an initial code still requires the final description to be filled;
                ' otherwise the final-field message appears and the click ends.
                If descricaoInicialTextBox.Text = "" Then
                    MsgBox("Campo Funcionário Inicial invalido!", MsgBoxStyle.Information)
                    funcionarioInicialTextBox.Focus()
                    Exit Sub

                ElseIf descricaoFinalTextBox.Text = "" Then
                    MsgBox("Campo Funcionário Final invalido!", MsgBoxStyle.Information)
                    funcionarioFinalTextBox.Focus()
                    Exit Sub

                End If

            End If

            ' The range order is a string comparison of the box texts, done character by
            ' character. "10" sorts before "9", so a final code of "10" with an initial code of
            ' "9" is reported as smaller. The check is skipped when the final box is empty. There
            ' is no Exit Sub here: control passes the Else and the handler ends without printing.
            If funcionarioFinalTextBox.Text < funcionarioInicialTextBox.Text And funcionarioFinalTextBox.Text <> "" Then
                MsgBox("Funcionário final deve ser maior que o funcionário inicial.", MsgBoxStyle.Information)
                funcionarioFinalTextBox.Focus()

            Else

                'Validar campo Seção
                If secaoInicialTextBox.Text <> "" Or secaoFinalTextBox.Text <> "" Then

                    ' Same rule as the employee filter. Filling either section code requires both
                    ' section descriptions to be present, and the first empty one gets the focus.
                    If descricaoSecaoInicialTextBox.Text = "" Then
                        MsgBox("Campo Seção Inicial invalido!", MsgBoxStyle.Information)
                        secaoInicialTextBox.Focus()
                        Exit Sub

                    ElseIf descricaoSecaoFinalTextBox.Text = "" Then
                        MsgBox("Campo Seção Final invalido!", MsgBoxStyle.Information)
                        secaoFinalTextBox.Focus()
                        Exit Sub

                    End If

                End If

                ' The section range uses the same textual comparison as the employee codes. A
                ' final section that sorts before the initial one ends the click by falling
                ' through, and the function and competência checks are not reached.
                If secaoFinalTextBox.Text < secaoInicialTextBox.Text And secaoFinalTextBox.Text <> "" Then
                    MsgBox("Seção final deve ser maior que a seção inicial.", MsgBoxStyle.Information)
                    secaoFinalTextBox.Focus()

                Else

                    'Validar campo Função
                    If funcaoInicialTextBox.Text <> "" Or funcaoFinalTextBox.Text <> "" Then

                        ' The function filter repeats the pattern. Either function code filled
                        ' requires both function descriptions, the initial one being checked
                        ' first.
                        If descricaoFuncaoInicialTextBox.Text = "" Then
                            MsgBox("Campo Função Inicial invalido!", MsgBoxStyle.Information)
                            funcaoInicialTextBox.Focus()
                            Exit Sub

                        ElseIf descricaoFuncaoFinalTextBox.Text = "" Then
                            MsgBox("Campo Função Final invalido!", MsgBoxStyle.Information)
                            funcaoFinalTextBox.Focus()
                            Exit Sub

                        End If

                    End If

                    ' This is the same textual range test applied to the function codes. When the
                    ' function range passes, the ElseIf chain goes on to the competência pair and
                    ' finally to printing.
                    If funcaoFinalTextBox.Text < funcaoInicialTextBox.Text And funcaoFinalTextBox.Text <> "" Then
                        MsgBox("Função final deve ser maior que a seção inicial.", MsgBoxStyle.Information)
                        funcaoFinalTextBox.Focus()

                        'Validar campos Competência
                    ElseIf periodoInicialComboBox.Text <> "" And periodoFinalComboBox.Text = "" Then

                        ' Competências must be given as a pair. An initial one without a final one
                        ' stops here, and the next branch covers the reverse case. When both
                        ' combos are empty, the chain goes straight to printing with no period
                        ' range.
                        MsgBox("Ao selecionar uma competência Inicial é necessário informar a final.", MsgBoxStyle.Information)
                        periodoFinalComboBox.Focus()
                        Exit Sub

                    ElseIf periodoInicialComboBox.Text = "" And periodoFinalComboBox.Text <> "" Then

                        ' A final competência without an initial one is rejected the same way,
                        ' with the focus moved to the initial combo.
                        MsgBox("Ao selecionar uma competência Final é necessário informar a Inicial.", MsgBoxStyle.Information)
                        periodoInicialComboBox.Focus()
                        Exit Sub


                    ElseIf periodoInicialComboBox.Text <> "" AndAlso CDate(periodoInicialComboBox.Text) > CDate(periodoFinalComboBox.Text) Then

                        ' AndAlso stops CDate from running on an empty initial text. When the
                        ' initial text is present, the two branches before guarantee the final
                        ' text is present too, so both conversions receive text. CDate reads the
                        ' combo texts under the current culture. An initial competência later than
                        ' the final one ends the click here by falling through.
                        MsgBox("Competência Inicial não pode ser maior do que a competência Final.", MsgBoxStyle.Information)
                        periodoInicialComboBox.Focus()


                        'validar se existe funcionario na competencia
                    Else
                        ' This point is reached only after every filter above passes. WkErro was
                        ' reset to False at the start of the click and is tested right after
                        ' Verifica returns, so its value at that moment decides whether printing
                        ' goes ahead.
                        Call Verifica()

                        If WkErro = True Then Exit Sub
                        ' The estagiário check box splits the run. Unchecked uses the holerith
                        ' settings, the generators and the TipoRecibo templates. Checked skips all
                        ' of that and builds the estagiário receipt from BuscaFuncionarios.
                        If estagiarioCheckBox.CheckState = CheckState.Unchecked Then 'NÃO ESTUDANTE

                            Dim datamoeda As Object

                            ' datamoeda is declared as Object, so every member read below is
                            ' late-bound. The returned object needs members named HOLERITH,
                            ' Assinatura, DataAssinatura, FaixaSalarial,
                            ' dt_nasc_carga_horaria_mensal and QtdQuinquenio, or the read fails at
                            ' run time.
                            datamoeda = New ReciboPagamentoBusiness().VerificaHolerith(Ano, Mes)

                            'Verifica Holerith
                            If datamoeda.HOLERITH IsNot Nothing Then
                                ' When HOLERITH is Nothing, none of Holerith, Ass, dtass or fxsal
                                ' is assigned, so they keep whatever values they held before this
                                ' click.
                                Holerith = datamoeda.HOLERITH
                                ' Ass becomes "Não" only when Assinatura equals "Não" exactly. Any
                                ' other text, an empty one included, is stored as "Sim".
                                If datamoeda.Assinatura = "Não" Then
                                    Ass = "Não"
                                Else
                                    Ass = "Sim"
                                End If
                                dtass = datamoeda.DataAssinatura
                                fxsal = datamoeda.FaixaSalarial
                            End If

                            ' Both flags are copied through a late-bound comparison with True, so
                            ' any value that does not compare equal to True is stored as False.
                            If datamoeda.dt_nasc_carga_horaria_mensal = True Then
                                dt_nasc_carga_horaria_mensal = True
                            Else
                                dt_nasc_carga_horaria_mensal = False
                            End If

                            ' The QtdQuinquenio value stored here is read later by the type "1"
                            ' template of the "M" branch to show or hide the qtdQuinqueniosText
                            ' component.
                            If datamoeda.QtdQuinquenio = True Then
                                QtdQuinquenio = True
                            Else
                                QtdQuinquenio = False
                            End If

                            'Verifica se vai imprimir Recibo ou Holerith

                            If holerithRadioButton.Checked Then
                                'SE FOR HOLERITH
                                If Holerith = 1 Then
                                    ' Holerith equal to 1 selects the path whose prompt mentions
                                    ' the company's own pre-printed form. Any other value,
                                    ' including one left over from an earlier click, goes to the
                                    ' green-form prompt further down.
                                    If MsgBox("Os Holeriths deverão ser impressos em impressora matricial no formulário próprio da Empresa. Deseja continuar? ", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        Try
                                            ' The empty Catch means a failure while disabling the
                                            ' form or showing the wait form does not stop the
                                            ' print run; the matricial routine still runs after
                                            ' it.
                                            Me.Enabled = False
                                            Me.Cursor = Cursors.WaitCursor
                                            ' The two label texts are written to Business.Shared
                                            ' before ShowForm is called, so they are already set
                                            ' when the wait form is created.
                                            Business.Shared.wkLabel1 = "Gerando Holerith..."
                                            Business.Shared.wkLabel2 = "Por favor, aguarde."
                                            Me.Enabled = False
                                            ' ShowForm opens AguardeWaitAuxiliarForm through the
                                            ' DevExpress splash screen manager. DoEvents then lets
                                            ' it paint before the matricial routine keeps the UI
                                            ' thread busy.
                                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                                            Application.DoEvents()
                                        Catch
                                        End Try

                                        'Se for 13o.
                                        If TipoCalc = "D" Then

                                        Else

                                            'Se nao for 13o
                                            Call Matricial_BW()

                                        End If

                                        ' This restore block runs whichever branch of the TipoCalc
                                        ' test was taken, so the window is usable again and the
                                        ' wait form closed once the routine returns.
                                        Me.Enabled = True
                                        Me.Cursor = Cursors.Arrow
                                        Application.DoEvents()
                                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                        Me.Enabled = True
                                    Else
                                        imprimirButton.Enabled = True
                                    End If
                                Else


                                    ' The green-form prompt is a Yes/No question. On Yes, the same
                                    ' wait-form setup as the company-form path runs before the
                                    ' routine chosen by TipoCalc; on No, only the button state is
                                    ' touched.
                                    If MsgBox("Os Holeriths deverão ser impressos em impressora matricial no formulário padrão (Verde)." & vbNewLine & "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        Try
                                            Me.Enabled = False
                                            Me.Cursor = Cursors.WaitCursor
                                            Business.Shared.wkLabel1 = "Gerando Holerith..."
                                            Business.Shared.wkLabel2 = "Por favor, aguarde."
                                            Me.Enabled = False
                                            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                                            Application.DoEvents()
                                        Catch
                                        End Try


                                        'Se for 13o.
                                        If TipoCalc = "D" Then
                                            ' TipoCalc chooses the routine. "D" uses the 13o
                                            ' variant, "REC" uses the REC variant, and any other
                                            ' value, empty included, goes to Matricial_Verde.
                                            Call Matricial_Verde_13()

                                        ElseIf TipoCalc = "REC" Then
                                            Call Matricial_Verde_REC()

                                        Else

                                            'Se nao for 13o
                                            Call Matricial_Verde()

                                        End If

                                        ' The window is restored and the wait form closed before
                                        ' the success message, so the user dismisses the message
                                        ' on an enabled form.
                                        Me.Enabled = True
                                        Me.Cursor = Cursors.Arrow
                                        Application.DoEvents()
                                        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                        Me.Enabled = True


                                        ' The success message comes after the chosen
                                        ' Matricial_Verde routine has returned.
                                        MsgBox("Holerites impressos com sucesso.", MsgBoxStyle.Information)
                                        imprimirButton.Enabled = True
                                    Else
                                        imprimirButton.Enabled = True
                                    End If

                                End If
                                'se for txt em dbf
                            ElseIf arquivoTXTRadioButton.Checked Then
                                If TipoCalc = "D" Then
                                ElseIf TipoCalc = "REC" Then
                                End If

                                If Business.Shared.Empresa = 39 Then
                                Else
                                End If

                            Else
                                ' This is the recibo report path. The wait form goes up before the
                                ' generator runs, because the generators run on the UI thread and
                                ' DoEvents gives the wait form a chance to paint first.
                                Try
                                    Me.Enabled = False
                                    Me.Cursor = Cursors.WaitCursor
                                    Business.Shared.wkLabel1 = "Gerando Recibo..."
                                    Business.Shared.wkLabel2 = "Por favor, aguarde."
                                    Me.Enabled = False
                                    DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(AguardeWaitAuxiliarForm), True, True)
                                    Application.DoEvents()
                                Catch
                                End Try

                                'Verifica se o recibo selecionado é personalizado para banco
                                If TipoRecibo = "3" Or TipoRecibo = "4" Or TipoRecibo = "7" Or TipoRecibo = "8" Or TipoRecibo = "9" Or TipoRecibo = "10" Or TipoRecibo = "11" Or TipoRecibo = "12" Or TipoRecibo = "13" Then
                                    'Se for 13o.
                                    If TipoCalc = "D" Then
                                        ' TipoRecibo "3", "4" and "7" to "13" go to the GERA_TP3
                                        ' routines. The templates for those same values bind
                                        ' relatorioListTotal, while the standard types "1", "2",
                                        ' "5" and "6" go to Gera and its variants and bind
                                        ' reciboListTotal. A new TipoRecibo therefore needs a
                                        ' matching generator list and binding list. Example:
                                        ' TipoRecibo "7" with TipoCalc "REC" calls GERA_TP3_REC,
                                        ' and the RecDupVertBW template then reads
                                        ' relatorioListTotal.
                                        Call GERA_TP3_13()

                                    ElseIf TipoCalc = "REC" Then
                                        Call GERA_TP3_REC()

                                    Else
                                        'Se nao for 13o
                                        Call GERA_TP3()

                                    End If

                                Else
                                    'Verifica se o recibo selecionado é padrão

                                    'Se for 13o.
                                    If TipoCalc = "D" Then
                                        ' The standard types use the same TipoCalc split: "D"
                                        ' calls GERA_13, "REC" calls GERA_REC, and any other value
                                        ' calls Gera. Example: TipoRecibo "2" with TipoCalc "M"
                                        ' reaches Gera, and the HoleDuploMensal templates read
                                        ' reciboListTotal.
                                        Call GERA_13()
                                    ElseIf TipoCalc = "REC" Then
                                        Call GERA_REC()
                                    Else
                                        'Se nao for 13o
                                        Call Gera() 'Chama metodo do gerador de relatório dos recibos padrões de recibo

                                    End If

                                End If

                                Dim WkResultado As String = "N"
                                Dim WkIdent As String = ""


                                'determina qual relatório será utilizado
                                If holerithRadioButton.Checked = False Then

                                    ' Types "1", "2", "5" and "6" need a brasão in the company
                                    ' record. When VerificaBrasao returns 0, the window is
                                    ' restored, the user is warned and the click ends before any
                                    ' template is loaded. Other types skip this check.
                                    If TipoRecibo = "1" Or TipoRecibo = "2" Or TipoRecibo = "5" Or TipoRecibo = "6" Then
                                        Dim Result As Integer = New Business.FirmaBusiness().VerificaBrasao()
                                        If Result = 0 Then
                                            ' Habilita a tela
                                            Me.Enabled = True
                                            Me.Cursor = Cursors.Arrow
                                            Application.DoEvents()
                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                            Me.Enabled = True

                                            MsgBox("Para impressão deste recibo é necessário que tenha um brasão no cadastro da firma!", MsgBoxStyle.Information)

                                            imprimirButton.Enabled = True
                                            Exit Sub
                                        End If
                                    End If

                                    ' Type "5" is handled before the TipoCalc split, so it loads
                                    ' the same template and data name whatever the calculation
                                    ' type is.
                                    If TipoRecibo = "5" Then 'Circular H

                                        ' Template paths are absolute. A missing file restores the
                                        ' window and closes the wait form before the critical
                                        ' message, so the user is not left facing a disabled form.
                                        If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploH.mrt") = False Then
                                            ' Habilita a tela
                                            Me.Enabled = True
                                            Me.Cursor = Cursors.Arrow
                                            Application.DoEvents()
                                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                            Me.Enabled = True

                                            MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                            Exit Sub
                                        Else
                                            ' Load reads the .mrt definition into Relatorio1. The
                                            ' data registered next under "ReciboDuploH" is matched
                                            ' by name to the data source inside that template.
                                            Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploH.mrt")

                                            'Chama o relatório original
                                            'Load reports
                                            If numericaOrdemRadioButton.Checked = True Then
                                                ' Numeric order passes reciboListTotal in the order
                                                ' the generator left it, and alphabetical order
                                                ' sorts it by NOME. If neither of these two options
                                                ' is checked, this pair registers nothing.
                                                Relatorio1.RegData("ReciboDuploH", reciboListTotal)
                                            ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                Relatorio1.RegData("ReciboDuploH", reciboListTotal.OrderBy(Function(x) x.NOME).ToList)
                                            End If

                                            ' The section options are tested after the plain-order
                                            ' options and register the same data name again, with
                                            ' SECAO as the first key and NOME or Codigo as the
                                            ' tie-breaker. alfabeticaRadioButton and
                                            ' numericaRadioButton are a separate pair of controls
                                            ' from the OrdemRadioButton pair tested just before.
                                            If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                Relatorio1.RegData("ReciboDuploH", reciboListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                            ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                Relatorio1.RegData("ReciboDuploH", reciboListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                            End If
                                        End If

                                    Else

                                        ' TipoCalc "M" selects the Mensal templates for types "1",
                                        ' "2" and "6". Any other TipoCalc falls to the Else, which
                                        ' uses HoleDuplo and HoleChapa for types "2" and "1".
                                        ' Apart from types "1" and "2", both branches load the
                                        ' same template and list for a given TipoRecibo.
                                        If TipoCalc = "M" Then

                                            If TipoRecibo = "2" Then ' Holerith Duplo

                                                'verifica se o relatorio mensal com assinatura e com periodo existe na pasta
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploMensal.mrt") = False Or System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploMensalP.mrt") = False Then

                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                Else

                                                    ' Mid from position 4 with length 7 returns the text
                                                    ' after the first three characters. For a
                                                    ' competência written as MM/yyyy that is the
                                                    ' four-character year, so two competências in the
                                                    ' same year give equal WkAnoInicio and WkAnoFim.
                                                    ' Shorter text makes Mid return fewer characters.
                                                    Dim WkAnoInicio As String = Mid(periodoInicialComboBox.Text, 4, 7)
                                                    Dim WkAnoFim As String = Mid(periodoFinalComboBox.Text, 4, 7)

                                                    ' Template choice for type "2" goes as follows. A
                                                    ' range of competências with different initial and
                                                    ' final employee codes loads HoleDuploMensalPC. A
                                                    ' range alone loads PAno when the years differ and P
                                                    ' when they match. A single competência loads
                                                    ' HoleDuploMensal. Example: the same employee code
                                                    ' in both boxes with competências in two different
                                                    ' years gives PAno. Two empty employee boxes count
                                                    ' as equal texts.
                                                    If Not (periodoInicialComboBox.Text = periodoFinalComboBox.Text) And Not (funcionarioInicialTextBox.Text = funcionarioFinalTextBox.Text) Then

                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploMensalPC.mrt")

                                                    ElseIf Not (periodoInicialComboBox.Text = periodoFinalComboBox.Text) Then

                                                        If Not (WkAnoInicio = WkAnoFim) Then
                                                            Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploMensalPAno.mrt")

                                                        Else
                                                            Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploMensalP.mrt")

                                                        End If

                                                    Else
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploMensal.mrt")

                                                    End If

                                                    'Chama o relatório original
                                                    'Load reports
                                                    If numericaOrdemRadioButton.Checked = True Then
                                                        ' The Mensal templates get rows sorted by Ano, then
                                                        ' Mes, then Codigo or NOME, so a run across several
                                                        ' competências lists employees month by month.
                                                        Relatorio1.RegData("HoleDuploMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)

                                                    ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleDuploMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)
                                                    End If


                                                    ' With section grouping, SECAO is the last key here,
                                                    ' coming after Ano, Mes and NOME or Codigo. In the
                                                    ' single-competência templates such as Hole3 it is
                                                    ' the first key.
                                                    If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleDuploMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ThenBy(Function(x) x.SECAO).ToList)
                                                    ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleDuploMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ThenBy(Function(x) x.SECAO).ToList)

                                                    End If

                                                End If
                                            ElseIf TipoRecibo = "3" Then ' Holerith 3 Vias


                                                ' Type "3" depends on a single template file. When
                                                ' it exists the If simply ends, and loading follows
                                                ' below instead of inside an Else.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3D.mrt") = False Then

                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If

                                                ' Hole3D reads relatorioListTotal, the list paired
                                                ' with the GERA_TP3 generators that type "3" called.
                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3D.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then

                                                    ' Unlike types "4" and "7" to "13", numeric order
                                                    ' here sorts relatorioListTotal by Codigo explicitly
                                                    ' rather than passing it as generated.
                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.Codigo).ToList)

                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then

                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If

                                            ElseIf TipoRecibo = "1" Or TipoRecibo = "" Or IsNothing(TipoRecibo) Then ' Holerith Chapa


                                                'verifica se o relatorio mensal com assinatura e com periodo existe na pasta
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole1Mensal.mrt") = False Or System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole1MensalP.mrt") = False Or System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole1MensalPC.mrt") = False Then

                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                Else
                                                    ' This branch also takes an empty or Nothing
                                                    ' TipoRecibo, since in Visual Basic Nothing compares
                                                    ' equal to an empty string. All three Hole1
                                                    ' templates must exist before any of them is chosen.
                                                    Dim WkAnoInicio As String = Mid(periodoInicialComboBox.Text, 4, 7)
                                                    Dim WkAnoFim As String = Mid(periodoFinalComboBox.Text, 4, 7)

                                                    ' Type "1" picks among three templates: PC for a
                                                    ' competência range with differing employee codes, P
                                                    ' for a range alone, and the plain Hole1Mensal for
                                                    ' one competência. Unlike type "2", it has no
                                                    ' per-year variant.
                                                    If Not (periodoInicialComboBox.Text = periodoFinalComboBox.Text) And Not (funcionarioInicialTextBox.Text = funcionarioFinalTextBox.Text) Then

                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole1MensalPC.mrt")
                                                    ElseIf Not (periodoInicialComboBox.Text = periodoFinalComboBox.Text) Then
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole1MensalP.mrt")
                                                    Else
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole1Mensal.mrt")
                                                    End If

                                                    'Chama o relatório original
                                                    'Load reports
                                                    If numericaOrdemRadioButton.Checked = True Then

                                                        ' The sorting keys match the type "2" Mensal block:
                                                        ' Ano, Mes, then Codigo or NOME, with the section
                                                        ' options adding SECAO last.
                                                        Relatorio1.RegData("Hole1Mensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)

                                                    ElseIf alfabeticaOrdemRadioButton.Checked = True Then

                                                        Relatorio1.RegData("Hole1Mensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                                                    End If

                                                    If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("Hole1Mensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ThenBy(Function(x) x.SECAO).ToList)
                                                    ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("Hole1Mensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ThenBy(Function(x) x.SECAO).ToList)
                                                    End If

                                                    ' QtdQuinquenio from the holerith settings turns the
                                                    ' qtdQuinqueniosText component on or off. All three
                                                    ' Hole1 templates need a component with this name,
                                                    ' because the same lookup runs whichever one was
                                                    ' loaded.
                                                    If QtdQuinquenio = True Then
                                                        Relatorio1.GetComponentByName("qtdQuinqueniosText").Enabled = True
                                                    Else
                                                        Relatorio1.GetComponentByName("qtdQuinqueniosText").Enabled = False
                                                    End If

                                                    'Não exibir o Mes atual quando visualizar por periodo >1mes
                                                    If periodoInicialComboBox.Text <> periodoFinalComboBox.Text Then
                                                        ' This block runs only when a P or PC template was
                                                        ' loaded. GroupHeaderBand4 must be a group header
                                                        ' band there, for the cast to succeed. Its Condition
                                                        ' expression decides when a new group starts;
                                                        ' setting it to the Codigo or Nome column groups
                                                        ' pages by employee.
                                                        Dim c As StiGroupHeaderBand = Relatorio1.GetComponentByName("GroupHeaderBand4")
                                                        If numericaOrdemRadioButton.Checked = True Then
                                                            c.Condition.Value = "{Hole1Mensal.Codigo}"
                                                        ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                            c.Condition.Value = "{Hole1Mensal.Nome}"
                                                        End If

                                                        ' As with the data registration, the section options
                                                        ' are tested last and overwrite the condition chosen
                                                        ' from the order options. Example: alphabetical with
                                                        ' section grouping ends with "{Hole1Mensal.Nome}".
                                                        If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                            c.Condition.Value = "{Hole1Mensal.Nome}"
                                                        ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                            c.Condition.Value = "{Hole1Mensal.Codigo}"

                                                        End If

                                                    End If
                                                End If

                                            ElseIf TipoRecibo = "4" Then ' Holerith 3 Vias com Canhoto
                                                ' Type "4" uses Hole3 in both the "M" and the other
                                                ' branch. On success the If ends and loading follows
                                                ' directly.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If


                                                ' Hole3 is bound to relatorioListTotal, matching the
                                                ' GERA_TP3 generator called for type "4".
                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    ' Numeric order passes relatorioListTotal as
                                                    ' generated, and alphabetical order sorts by NOME.
                                                    ' The section options register the name again with
                                                    ' SECAO first.
                                                    Relatorio1.RegData("Hole3", relatorioListTotal)

                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            ElseIf TipoRecibo = "6" Then ' Vertical A5
                                                'verifica se o relatorio mensal com assinatura e com periodo existe na pasta
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensal.mrt") = False Or System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensalP.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                Else
                                                    ' Type "6" switches only on whether the initial and
                                                    ' final competência texts differ; employee codes and
                                                    ' years do not affect the choice.
                                                    If Not (periodoInicialComboBox.Text = periodoFinalComboBox.Text) Then
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensalP.mrt")
                                                    Else
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensal.mrt")
                                                    End If

                                                    'Chama o relatório original
                                                    'Load reports
                                                    If numericaOrdemRadioButton.Checked = True Then
                                                        ' The ReciboDuploVMensal templates get the same Ano,
                                                        ' Mes, Codigo-or-NOME ordering as the other Mensal
                                                        ' templates.
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)

                                                    ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                                                    End If

                                                    If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ThenBy(Function(x) x.SECAO).ToList)
                                                    ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ThenBy(Function(x) x.SECAO).ToList)

                                                    End If
                                                End If
                                            ElseIf TipoRecibo = "7" Then ' Recibo Duplo Vertical
                                                ' Type "7" loads RecDupVertBW and binds
                                                ' relatorioListTotal; its template does not change
                                                ' with TipoCalc.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupVertBW.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupVertBW.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    ' Numeric order keeps relatorioListTotal as the
                                                    ' generator produced it.
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal)

                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If

                                            ElseIf TipoRecibo = "8" Then ' Recibo Duplo Vertical por Funcionario
                                                ' Type "8" loads RecDupFunc with the same
                                                ' single-file check, binding and ordering as type
                                                ' "7".
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFunc.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFunc.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)
                                                End If
                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If
                                            ElseIf TipoRecibo = "9" Then ' Recibo Folha
                                                ' Type "9" loads RecFunc with the same pattern,
                                                ' binding relatorioListTotal under the name
                                                ' "RecFunc".
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal)

                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            ElseIf TipoRecibo = "10" Then ' Recibo Duplo Vertical por Funcionario
                                                ' Type "10" loads RecDupFuncBra. After the data is
                                                ' registered, it fills the two signature date texts
                                                ' in the template.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFuncBra.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFuncBra.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)
                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If

                                                ' Both dataAssinaturaText components must exist in
                                                ' RecDupFuncBra. An empty signature box prints the
                                                ' underscore placeholder in both.
                                                Dim dataAssinaturaText As StiText = Relatorio1.GetComponentByName("dataAssinaturaText")
                                                Dim dataAssinaturaText2 As StiText = Relatorio1.GetComponentByName("dataAssinaturaText2")

                                                If dataAssinaturaTextBox.Text = "" Then
                                                    dataAssinaturaText.Text.Value = "___/___/_____"
                                                    dataAssinaturaText2.Text.Value = "___/___/_____"
                                                Else
                                                    ' The box text is parsed three times with
                                                    ' Convert.ToDateTime under the current culture. Text
                                                    ' it cannot parse raises a FormatException, which
                                                    ' this handler does not catch.
                                                    Dim DIA As Integer = Convert.ToDateTime(dataAssinaturaTextBox.Text).Day
                                                    Dim MES_ASS As Integer = Convert.ToDateTime(dataAssinaturaTextBox.Text).Month
                                                    Dim ANO_ASS As Integer = Convert.ToDateTime(dataAssinaturaTextBox.Text).Year
                                                    ' Format with "00" pads the day and month to two
                                                    ' digits, and the year is appended as is. Day 5 and
                                                    ' month 7 become "05 / 07 / " followed by the year,
                                                    ' with spaces around each slash.
                                                    dataAssinaturaText.Text.Value = Format(DIA, "00") & " / " & Format(MES_ASS, "00") & " / " & ANO_ASS
                                                    dataAssinaturaText2.Text.Value = Format(DIA, "00") & " / " & Format(MES_ASS, "00") & " / " & ANO_ASS
                                                End If

                                            ElseIf TipoRecibo = "11" Then ' Recibo Folha
                                                ' Type "11" loads RecFunc19 and binds
                                                ' relatorioListTotal under "RecFunc19".
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            ElseIf TipoRecibo = "12" Then ' Recibo Individual
                                                ' Type "12" loads RecFunc19Individual with the same
                                                ' binding and ordering pattern.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19Individual.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19Individual.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)
                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            ElseIf TipoRecibo = "13" Then ' Recibo Folha
                                                ' Type "13" loads ReciboFrenteVerso and also writes
                                                ' the year and month into two text components.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboFrenteVerso.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                ' These locals hide the form fields MesAtual, the
                                                ' capitalised month name set at the top, and
                                                ' AnoAtual inside this block. The template therefore
                                                ' receives the month as a number, for example 3
                                                ' rather than "Março".
                                                Dim MesAtual As Integer = Mes
                                                Dim AnoAtual As Integer = Ano

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboFrenteVerso.mrt")


                                                ' anoAtuText and mesAtuText must exist in
                                                ' ReciboFrenteVerso. They are looked up after Load,
                                                ' so they refer to components of the template just
                                                ' read.
                                                Dim anoAtuText As StiText = Relatorio1.GetComponentByName("anoAtuText")
                                                Dim mesAtuText As StiText = Relatorio1.GetComponentByName("mesAtuText")

                                                ' The Integer values are implicitly converted to
                                                ' text when assigned to Text.Value.
                                                anoAtuText.Text.Value = AnoAtual
                                                mesAtuText.Text.Value = MesAtual

                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            End If
                                        Else
                                            ' Outside TipoCalc "M", type "2" uses HoleDuplo,
                                            ' switching to HoleDuploP whenever the competência
                                            ' texts differ. Employee codes and years do not affect
                                            ' the choice, unlike the Mensal branch.
                                            If TipoRecibo = "2" Then ' Holerith Duplo
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuplo.mrt") = False Or System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploP.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                Else
                                                    'Verifica se é mais de uma competência e seleciona relatório
                                                    If periodoInicialComboBox.Text <> periodoFinalComboBox.Text Then
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuploP.mrt")
                                                    Else
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleDuplo.mrt")
                                                    End If

                                                    'Chama o relatório original
                                                    'Load reports
                                                    If numericaOrdemRadioButton.Checked = True Then
                                                        ' The data name here is "HoleDuplo", with the same
                                                        ' Ano, Mes, then Codigo or NOME ordering, and SECAO
                                                        ' added last for section grouping.
                                                        Relatorio1.RegData("HoleDuplo", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                                                    ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleDuplo", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                                                    End If


                                                    If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleDuplo", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ThenBy(Function(x) x.SECAO).ToList)
                                                    ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleDuplo", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ThenBy(Function(x) x.SECAO).ToList)
                                                    End If
                                                End If

                                            ElseIf TipoRecibo = "3" Then ' Holerith 3 Vias
                                                ' Type "3" outside "M" is the same as in the "M"
                                                ' branch: Hole3D, with relatorioListTotal sorted
                                                ' explicitly by Codigo for numeric order.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3D.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3D.mrt")

                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.Codigo).ToList)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3D", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If
                                            ElseIf TipoRecibo = "1" Or TipoRecibo = "" Or IsNothing(TipoRecibo) Then ' Holerith Chapa

                                                'verifica se o relatorio mensal com assinatura e com periodo existe na pasta
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleChapa.mrt") = False Or System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleChapaP.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                Else
                                                    ' Here type "1", or an empty or Nothing TipoRecibo,
                                                    ' uses HoleChapa, or HoleChapaP when the competência
                                                    ' texts differ. The quinquênio toggle and group
                                                    ' header change of the Mensal branch are not
                                                    ' applied.
                                                    If Not (periodoInicialComboBox.Text = periodoFinalComboBox.Text) Then
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleChapaP.mrt")
                                                    Else
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_HoleChapa.mrt")
                                                    End If

                                                    'Chama o relatório original
                                                    'Load reports
                                                    If numericaOrdemRadioButton.Checked = True Then
                                                        ' HoleChapa is bound to reciboListTotal, as produced
                                                        ' by Gera or its variants for the standard types.
                                                        Relatorio1.RegData("HoleChapa", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                                                    ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleChapa", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                                                    End If

                                                    If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleChapa", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ThenBy(Function(x) x.SECAO).ToList)
                                                    ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("HoleChapa", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ThenBy(Function(x) x.SECAO).ToList)
                                                    End If
                                                End If

                                            ElseIf TipoRecibo = "4" Then ' Holerith 3 Vias com Canhoto
                                                ' Type "4" outside "M" loads the same Hole3 template
                                                ' with the same binding as in the "M" branch.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_Hole3.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("Hole3", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            ElseIf TipoRecibo = "6" Then ' Vertical A5
                                                'verifica se o relatorio mensal com assinatura e com periodo existe na pasta
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensal.mrt") = False Or System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensalP.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                Else
                                                    ' Type "6" loads the same ReciboDuploVMensal
                                                    ' templates as the "M" branch, chosen by whether the
                                                    ' competência texts differ.
                                                    If Not (periodoInicialComboBox.Text = periodoFinalComboBox.Text) Then
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensalP.mrt")
                                                    Else
                                                        Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboDuploVMensal.mrt")
                                                    End If

                                                    'Chama o relatório original
                                                    'Load reports
                                                    If numericaOrdemRadioButton.Checked = True Then
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ToList)
                                                    ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ToList)

                                                    End If

                                                    If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.NOME).ThenBy(Function(x) x.SECAO).ToList)
                                                    ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                        Relatorio1.RegData("ReciboDuploVMensal", reciboListTotal.OrderBy(Function(x) x.Ano).ThenBy(Function(x) x.Mes).ThenBy(Function(x) x.Codigo).ThenBy(Function(x) x.SECAO).ToList)
                                                    End If
                                                End If
                                            ElseIf TipoRecibo = "7" Then ' Recibo Duplo Vertical
                                                ' Type "7" outside "M" is the same as in the "M"
                                                ' branch: RecDupVertBW bound to relatorioListTotal.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupVertBW.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupVertBW.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupVertBW", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If

                                            ElseIf TipoRecibo = "8" Then ' Recibo Duplo Vertical por Funcionario
                                                ' Type "8" outside "M": RecDupFunc, same binding and
                                                ' ordering as in the "M" branch.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFunc.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFunc.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If
                                            ElseIf TipoRecibo = "9" Then ' Recibo Folha
                                                ' Type "9" outside "M": RecFunc, same binding and
                                                ' ordering as in the "M" branch.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            ElseIf TipoRecibo = "10" Then ' Recibo Duplo Vertical por Funcionario
                                                ' Type "10" outside "M" loads RecDupFuncBra and
                                                ' repeats the signature date filling from the "M"
                                                ' branch.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFuncBra.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecDupFuncBra.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecDupFuncBra", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                                ' The signature date rules are the same as in the
                                                ' "M" branch: an empty box prints the placeholder,
                                                ' and otherwise the text is parsed under the current
                                                ' culture and written as dd / MM / year into both
                                                ' components.
                                                Dim dataAssinaturaText As StiText = Relatorio1.GetComponentByName("dataAssinaturaText")
                                                Dim dataAssinaturaText2 As StiText = Relatorio1.GetComponentByName("dataAssinaturaText2")

                                                If dataAssinaturaTextBox.Text = "" Then
                                                    dataAssinaturaText.Text.Value = "___/___/_____"
                                                    dataAssinaturaText2.Text.Value = "___/___/_____"
                                                Else
                                                    Dim DIA As Integer = Convert.ToDateTime(dataAssinaturaTextBox.Text).Day
                                                    Dim MES_ASS As Integer = Convert.ToDateTime(dataAssinaturaTextBox.Text).Month
                                                    Dim ANO_ASS As Integer = Convert.ToDateTime(dataAssinaturaTextBox.Text).Year
                                                    dataAssinaturaText.Text.Value = Format(DIA, "00") & " / " & Format(MES_ASS, "00") & " / " & ANO_ASS
                                                    dataAssinaturaText2.Text.Value = Format(DIA, "00") & " / " & Format(MES_ASS, "00") & " / " & ANO_ASS
                                                End If

                                            ElseIf TipoRecibo = "11" Then ' Recibo Folha
                                                ' Type "11" outside "M": RecFunc19 bound to
                                                ' relatorioListTotal.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If

                                            ElseIf TipoRecibo = "12" Then ' Recibo individual
                                                ' Type "12" outside "M": RecFunc19Individual bound
                                                ' to relatorioListTotal.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19Individual.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_RecFunc19Individual.mrt")
                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("RecFunc19Individual", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)
                                                End If

                                            ElseIf TipoRecibo = "13" Then ' Recibo Folha
                                                ' Type "13" outside "M" repeats the
                                                ' ReciboFrenteVerso handling, including the Integer
                                                ' locals that hide the class fields.
                                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboFrenteVerso.mrt") = False Then
                                                    ' Habilita a tela
                                                    Me.Enabled = True
                                                    Me.Cursor = Cursors.Arrow
                                                    Application.DoEvents()
                                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                                    Me.Enabled = True

                                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                                    Exit Sub

                                                End If

                                                ' As in the "M" branch, these locals make the
                                                ' template show the month number from Mes instead of
                                                ' the capitalised month name.
                                                Dim MesAtual As Integer = Mes
                                                Dim AnoAtual As Integer = Ano

                                                Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboFrenteVerso.mrt")


                                                Dim anoAtuText As StiText = Relatorio1.GetComponentByName("anoAtuText")
                                                Dim mesAtuText As StiText = Relatorio1.GetComponentByName("mesAtuText")

                                                anoAtuText.Text.Value = AnoAtual
                                                mesAtuText.Text.Value = MesAtual

                                                'Chama o relatório original
                                                'Load reports
                                                If numericaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal)
                                                ElseIf alfabeticaOrdemRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal.OrderBy(Function(x) x.NOME).ToList)

                                                End If

                                                If alfabeticaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.NOME).ToList)
                                                ElseIf numericaRadioButton.Checked = True And secaoRadioButton.Checked = True Then
                                                    Relatorio1.RegData("ReciboFrenteVerso", relatorioListTotal.OrderBy(Function(x) x.SECAO).ThenBy(Function(x) x.Codigo).ToList)

                                                End If

                                            End If
                                        End If


                                    End If

                                    'Limpa as datas
                                    Relatorio1.Dictionary.Databases.Clear()
                                    ' Clearing Databases removes the connection definitions saved
                                    ' inside the template, so the report reads only the objects
                                    ' passed to RegData. The "usuario" variable is looked up by
                                    ' name in the template dictionary. When TipoRecibo matched
                                    ' none of the branches above, no template was loaded, yet
                                    ' these steps still run on the empty report.
                                    Relatorio1.Dictionary.Variables("usuario").Value = Business.Shared.Usuario

                                    ' Habilita a tela
                                    Me.Enabled = True
                                    ' The window is restored and the wait form closed before
                                    ' Compile and Show, so the preview opens over a usable form.
                                    Me.Cursor = Cursors.Arrow
                                    Application.DoEvents()
                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                    Me.Enabled = True

                                    ' Firma is registered after the Databases clear, under the
                                    ' name the template uses for company fields. Compile runs
                                    ' after the component edits and data registration above, and
                                    ' Show then displays the result.
                                    Relatorio1.RegData("Firma", firma)
                                    Relatorio1.Compile()
                                    Relatorio1.Show()
                                    imprimirButton.Enabled = True

                                End If

                            End If

                        Else 'SE FOR ESTUDANTE

                            ' The estagiário path never shows the wait form. The restore block
                            ' runs first, so the form is usable during BuscaFuncionarios and the
                            ' messages that follow.
                            Me.Enabled = True
                            Me.Cursor = Cursors.Arrow
                            Application.DoEvents()
                            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                            Me.Enabled = True

                            ' The estagiário report binds reciboList, not reciboListTotal, so the
                            ' result of BuscaFuncionarios decides what is printed here.
                            Call BuscaFuncionarios()

                            ' An empty reciboList ends the path with a message and loads no
                            ' template; the button is still re-enabled at the end of this path.
                            If reciboList.Count = 0 Then
                                MsgBox("Nenhum funcionário encontrado como estagiário. Verifique se existe calculo nesta competência ou se existe algum estagiário cadastrado no sistema.", MsgBoxStyle.Information)
                            Else

                                'Chama o relatório original
                                'Load reports
                                If System.IO.File.Exists("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboEstagiario.mrt") = True Then
                                    ' When the estagiário template is missing, the restore lines
                                    ' run again before the critical message, and the click ends
                                    ' without re-enabling the button.
                                    Relatorio1.Load("C:\ExeBW\Folha_Net\relatorios\relatorio_ReciboEstagiario.mrt")

                                Else

                                    ' Habilita a tela
                                    Me.Enabled = True
                                    Me.Cursor = Cursors.Arrow
                                    Application.DoEvents()
                                    DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False, True)
                                    Me.Enabled = True

                                    MsgBox("Arquivo do relatório não encontrado. Favor contatar o Suporte!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                                    Exit Sub
                                End If

                                ' Only the OrdemRadioButton pair matters here. Numeric order
                                ' passes reciboList as built, and any other state sorts by NOME;
                                ' the section options are ignored. OrderBy without ToList
                                ' registers a deferred sequence rather than a list.
                                If numericaOrdemRadioButton.Checked = True Then
                                    Relatorio1.RegData("ReciboEstagiario", reciboList)
                                Else
                                    Relatorio1.RegData("ReciboEstagiario", reciboList.OrderBy(Function(x) x.NOME))
                                End If

                                'Limpa as datas
                                Relatorio1.Dictionary.Databases.Clear()
                                ' As in the recibo path, the template's saved connections are
                                ' cleared and the "usuario" variable is set before Firma is
                                ' registered.
                                Relatorio1.Dictionary.Variables("usuario").Value = Business.Shared.Usuario

                                Relatorio1.RegData("Firma", firma)
                                ' Compile follows the data registration, and Show then opens the
                                ' estagiário receipt.
                                Relatorio1.Compile()

                                Relatorio1.Show()

                            End If

                            WkControleHolerith = 1
                            ' The button is re-enabled whether or not a report was shown, since
                            ' this line runs after the empty-list message as well.
                            imprimirButton.Enabled = True

                        End If

                    End If

                End If

            End If


        End If

    End Sub

End Class

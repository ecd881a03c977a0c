' Edits one self-employed worker's payment calculation. Load fetches the saved calculation for
' `codigo`, or the worker's base record if there is none, and Carregar copies it into the boxes.
' Editing the income box drives the derived amounts: INSS, employer INSS, IRRF through
' CALCULO_IRRF_AUTONOMO, ISS and the net total, with the other amount boxes' handlers recomputing
' the total when they change. The `autonomo` field holds the record last loaded or built, and
' `Ocorrencia` records where it came from, which decides whether Alterar seeds default codes.
' Callers must set `codigo` and `GeraSefip` before showing the form, because Load reads both.
Imports Business

Public Class CalculoAutonomoForm

    ''' <summary>
    ''' Worker code used by Load for the first lookup; it must be set before the form loads.
    ''' </summary>
    Public codigo As String
    ''' <summary>
    ''' Declared as String but compared with numbers: Load checks it against 1 to mark Ocorrência as
    ''' required, and save checks it against 0 to decide whether the occurrence description is
    ''' enforced.
    ''' </summary>
    Public GeraSefip As String
    ''' <summary>
    ''' Set to Alteracao by the Alterar button and read by Trava.
    ''' </summary>
    Dim operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Record currently shown; replaced on load, save, cancel and search.
    ''' </summary>
    Dim autonomo As New Business.CalculoAutonomo()
    ''' <summary>
    ''' Untyped flag: 1 when Load fell back to the base record (no saved calculation yet), 0 once a
    ''' calculation is loaded or saved; Alterar seeds default codes only when it is 1.
    ''' </summary>
    Dim Ocorrencia
    ''' <summary>
    ''' Returns True when any open form of this type exists, including this instance once it is
    ''' shown.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of CalculoAutonomoForm).Any Then
            VerificaAbertura = True
        Else
            VerificaAbertura = False
        End If
    End Function

    Private Sub CalculoAutonomoForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Only for this company value does the employer INSS box become editable; otherwise the
        ' ReadOnly setting from the designer stands.
        If [Shared].Empresa = 62 Then
            patronalTextBox.ReadOnly = False
        End If

        ' The asterisk marks the field as required, matching the occurrence check in
        ' salvarButton_Click, which runs whenever GeraSefip is not 0.
        If GeraSefip = 1 Then
            ocorrenciaLabel.Text = "Ocorrência*"
        Else
            ocorrenciaLabel.Text = "Ocorrência"
        End If


        ' Prefers the saved calculation. When it is Nothing, the worker's base record is shown
        ' instead and Ocorrencia is set to 1 so that Alterar fills in default codes.
        autonomo = New Business.CalculoAutonomoBusiness().GetCalculoAutonomo(codigo)

        If autonomo Is Nothing Then
            autonomo = New Business.CalculoAutonomoBusiness().GetAutonomo(codigo)
            Ocorrencia = 1
        Else
            Ocorrencia = 0
        End If

        ' Starts in the read-only state with the Alterar button selected.
        Carregar(autonomo)
        Trava(EnumHelper.Botoes.Inicio)
        botoesToolStrip.Focus()
        alterarButton.Select()

    End Sub

    ''' <summary>
    ''' Copies a record into the boxes and does nothing when given Nothing. Amounts are shown with
    ''' two decimals. Because `= Nothing` on a number compares with zero, a zero amount is shown as
    ''' an empty box, not as 0,00.
    ''' </summary>
    Public Sub Carregar(ByVal autonomo As Business.CalculoAutonomo)

        If autonomo IsNot Nothing Then
            codigoTextBox.Text = autonomo.Codigo
            digitoTextBox.Text = autonomo.DIGITO
            nomeTextBox.Text = autonomo.NOME

            ' `Is Nothing` here, unlike the `= Nothing` tests below, so only a missing date or
            ' occurrence clears the box.
            If autonomo.DATA Is Nothing Then
                dataPagamentoTextBox.Text = ""
            Else
                dataPagamentoTextBox.Text = autonomo.DATA
            End If

            If autonomo.OCORRENCIA Is Nothing Then
                ocorrenciaTextBox.Text = ""
            Else
                ocorrenciaTextBox.Text = autonomo.OCORRENCIA
            End If

            ' With `= Nothing`, an empty or zero category is treated as missing as well.
            If autonomo.CATEGORIA = Nothing Then
                categoriaTextBox.Text = ""
            Else
                categoriaTextBox.Text = autonomo.CATEGORIA
            End If

            If autonomo.CodCateg = Nothing Then
                categoriaeSocialTextBox.Text = ""
            Else
                categoriaeSocialTextBox.Text = autonomo.CodCateg
            End If

            If autonomo.RENDIMENTO = Nothing Then
                rendimentoTextBox.Text = ""
            Else
                rendimentoTextBox.Text = FormatNumber(autonomo.RENDIMENTO, 2)
            End If

            If autonomo.INSS = Nothing Then
                funcionalTextBox.Text = ""
            Else
                funcionalTextBox.Text = FormatNumber(autonomo.INSS, 2)
            End If

            If autonomo.INSSP = Nothing Then
                patronalTextBox.Text = ""
            Else
                patronalTextBox.Text = FormatNumber(autonomo.INSSP, 2)
            End If

            If autonomo.IRRF = Nothing Then
                IRRFTextBox.Text = ""
            Else
                IRRFTextBox.Text = FormatNumber(autonomo.IRRF, 2)
            End If

            If autonomo.ISS = Nothing Then
                ISSTextBox.Text = ""
            Else
                ISSTextBox.Text = FormatNumber(autonomo.ISS, 2)
            End If

            If autonomo.LIQUIDO = Nothing Then
                TotalTextBox.Text = ""
            Else
                TotalTextBox.Text = FormatNumber(autonomo.LIQUIDO, 2)
            End If

            observacaoTextBox.Text = autonomo.DESCRICAO
        End If

    End Sub

    ''' <summary>
    ''' Utils.Trava enables or disables the toolbar buttons and principalFrame for the given state.
    ''' Load, save and cancel pass Inicio, and Alterar passes Editar.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        Utils.Trava(botoesToolStrip, botoes, principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar Then
            If operacao = EnumHelper.OperacaoNet.Novo Then
            ElseIf operacao = EnumHelper.OperacaoNet.Alteracao Then
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each typed key goes through Utils.SoNumeros; a result of 0 marks the key as handled, so the
    ''' character never reaches the box.
    ''' </summary>
    Private Sub dataPagamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataPagamentoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same digit filter as the date box.
    ''' </summary>
    Private Sub ocorrenciaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ocorrenciaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same digit filter as the date box.
    ''' </summary>
    Private Sub categoriaeSocialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles categoriaeSocialTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    
    Private Sub dataPagamentoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataPagamentoTextBox.TextChanged
        ' Runs on every change, including text set by Carregar and Limpar, and passes the box
        ' itself to Utils.TextBoxData.
        Utils.TextBoxData(CType(sender, System.Windows.Forms.TextBox))
    End Sub
    Private Sub ocorrenciaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ocorrenciaTextBox.TextChanged
        If ocorrenciaTextBox.Text <> "" Then
            ' Only "05" or "5" gets a description. Any other code leaves it blank, and a blank
            ' description later blocks saving whenever GeraSefip is not 0.
            If ocorrenciaTextBox.Text = "05" OrElse ocorrenciaTextBox.Text = "5" Then
                descricaoOcorrenciaTextBox.Text = New Business.OcorrenciaBusiness().GetNome(ocorrenciaTextBox.Text)
            Else
                descricaoOcorrenciaTextBox.Text = ""
            End If
        Else
            descricaoOcorrenciaTextBox.Text = ""
        End If
    End Sub
    Private Sub ocorrenciaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ocorrenciaTextBox.KeyDown
        ' Enter on an empty box opens the occurrence search. Writing the chosen code into the box
        ' fires TextChanged, which fills in the description.
        If e.KeyCode = Keys.Enter Then
            If ocorrenciaTextBox.Text = "" Then

                Dim frm As New PesquisaOcorrenciaForm
                Dim result As DialogResult

                result = frm.ShowDialog
                ocorrenciaTextBox.Text = frm.codigo
                frm.Dispose()

            End If
        End If

        ' Any key leaves focus here while the box is empty; Enter with a code present moves on to
        ' the category box.
        If ocorrenciaTextBox.Text <> "" Then
            If e.KeyCode = Keys.Enter Then
                categoriaTextBox.Focus()
            End If
        Else
            ocorrenciaTextBox.Focus()
        End If
    End Sub
    Private Sub categoriaeSocialTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles categoriaeSocialTextBox.TextChanged
        ' Only codes in this fixed list get a description. Because save refuses an empty eSocial
        ' description, this list is in effect the set of codes that can be saved.
        If categoriaeSocialTextBox.Text = "201" OrElse categoriaeSocialTextBox.Text = "202" OrElse categoriaeSocialTextBox.Text = "304" OrElse categoriaeSocialTextBox.Text = "305" OrElse categoriaeSocialTextBox.Text = "308" OrElse categoriaeSocialTextBox.Text = "311" OrElse categoriaeSocialTextBox.Text = "313" OrElse categoriaeSocialTextBox.Text = "401" OrElse categoriaeSocialTextBox.Text = "410" OrElse categoriaeSocialTextBox.Text = "501" OrElse categoriaeSocialTextBox.Text = "701" OrElse categoriaeSocialTextBox.Text = "711" OrElse categoriaeSocialTextBox.Text = "712" OrElse categoriaeSocialTextBox.Text = "721" OrElse categoriaeSocialTextBox.Text = "722" OrElse categoriaeSocialTextBox.Text = "723" OrElse categoriaeSocialTextBox.Text = "731" OrElse categoriaeSocialTextBox.Text = "734" OrElse categoriaeSocialTextBox.Text = "738" OrElse categoriaeSocialTextBox.Text = "741" OrElse categoriaeSocialTextBox.Text = "751" OrElse categoriaeSocialTextBox.Text = "761" OrElse categoriaeSocialTextBox.Text = "771" OrElse categoriaeSocialTextBox.Text = "781" OrElse categoriaeSocialTextBox.Text = "901" OrElse categoriaeSocialTextBox.Text = "902" OrElse categoriaeSocialTextBox.Text = "903" OrElse categoriaeSocialTextBox.Text = "904" Then
            descricaoCategoriaeSocialTextBox.Text = New Business.ESocialCategoriaBusiness().GetDescricao(categoriaeSocialTextBox.Text)
        Else
            descricaoCategoriaeSocialTextBox.Text = ""
        End If
    End Sub
    Private Sub categoriaeSocialTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles categoriaeSocialTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If categoriaeSocialTextBox.Text = "" Then

                Dim frm As New PesquisaESocialCategoriaForm
                Dim result As DialogResult
                ' The search form is told which screen opened it through gbTela before it is
                ' shown.
                frm.gbTela = "CalculoAutonomo"
                result = frm.ShowDialog
                categoriaeSocialTextBox.Text = frm.codigo
                frm.Dispose()

            End If
        End If

        ' Same focus rule as the occurrence box: the box holds focus while empty, and Enter with a
        ' code moves on to the income box.
        If categoriaeSocialTextBox.Text <> "" Then
            If e.KeyCode = Keys.Enter Then
                rendimentoTextBox.Focus()
            End If
        Else
            categoriaeSocialTextBox.Focus()
        End If
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        operacao = EnumHelper.OperacaoNet.Alteracao

        dataPagamentoTextBox.Focus()

        ' A worker without a saved calculation starts with occurrence "05" and eSocial category
        ' "701". Both values pass the lookups in their TextChanged handlers, so the descriptions
        ' fill in at once.
        If Ocorrencia = 1 Then
            ocorrenciaTextBox.Text = "05"
            categoriaeSocialTextBox.Text = "701"
        End If

        Trava(EnumHelper.Botoes.Editar)

    End Sub
    ''' <summary>
    ''' Checks run in this order: payment date, eSocial category description, occurrence description
    ''' (only when GeraSefip is not 0), then a nonzero income. The first failure shows a message,
    ''' focuses that field and stops the save.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        If dataPagamentoTextBox.Text = "" Then
            MsgBox("Campo Data Pagamento obrigatório em branco!", MsgBoxStyle.Information)
            dataPagamentoTextBox.Focus()
        Else
            If descricaoCategoriaeSocialTextBox.Text = "" Then
                MsgBox("Campo Categoria obrigatório em branco!", MsgBoxStyle.Information)
                categoriaeSocialTextBox.Focus()
            Else

                If GeraSefip <> 0 Then
                    If descricaoOcorrenciaTextBox.Text = "" Then
                        MsgBox("Campo Ocorrência obrigatório em branco!", MsgBoxStyle.Information)
                        ocorrenciaTextBox.Focus()
                        Return
                    End If
                End If

                ' The text is compared numerically, so a formatted "0,00" also counts as no
                ' income.
                If rendimentoTextBox.Text = 0 Or rendimentoTextBox.Text = "" Then
                    MsgBox("Campo Rendimentos obrigatório em branco!", MsgBoxStyle.Information)
                    rendimentoTextBox.Focus()
                Else

                    ' Rebuilds the record from the boxes, replacing whatever was loaded.
                    autonomo = AlimentaObjeto()

                    Dim ret As Boolean
                    Dim Status As Integer

                    '0 insert 1 update
                    Status = New Business.CalculoAutonomoBusiness().VerificaCalculoAutonomo(codigoTextBox.Text)

                    ' Status 0 means no calculation is stored for this code yet, so the record is
                    ' inserted; any other value updates it.
                    If Status = 0 Then
                        ret = New Business.CalculoAutonomoBusiness().Insert(autonomo)
                    Else
                        ret = New Business.CalculoAutonomoBusiness().Update(autonomo)
                    End If

                    ' Runs after the insert or update with income, INSS, IRRF and ISS, and the
                    ' success or error message below depends on this call's result.
                    ret = New Business.CalculoAutonomoBusiness().GravaCalculoAutonomo(autonomo.Codigo, autonomo.RENDIMENTO, autonomo.INSS, autonomo.IRRF, autonomo.ISS) 'grava no cálculo de autônomo

                    If Not ret Then
                        MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
                    Else
                        ' The worker now has a saved calculation, so Alterar keeps what was saved.
                        Ocorrencia = 0
                        Trava(EnumHelper.Botoes.Inicio)
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds a new record from the boxes. Empty amount boxes become 0 and an empty occurrence
    ''' becomes Nothing. Other text is converted by implicit Visual Basic conversion, which follows
    ''' the current culture, so "1.234,56" reads as 1234.56 under a comma-decimal culture. Date, net
    ''' total and description are copied as they stand, with no empty check.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.CalculoAutonomo
        Dim autonomo As New Business.CalculoAutonomo

        autonomo.Codigo = codigoTextBox.Text
        autonomo.DIGITO = digitoTextBox.Text
        autonomo.NOME = nomeTextBox.Text
        autonomo.DATA = dataPagamentoTextBox.Text

        If ocorrenciaTextBox.Text = "" Then
            autonomo.OCORRENCIA = Nothing
        Else
            autonomo.OCORRENCIA = ocorrenciaTextBox.Text
        End If

        autonomo.CATEGORIA = categoriaTextBox.Text

        autonomo.CodCateg = categoriaeSocialTextBox.Text

        If rendimentoTextBox.Text = "" Then
            autonomo.RENDIMENTO = 0
        Else
            autonomo.RENDIMENTO = rendimentoTextBox.Text
        End If

        If funcionalTextBox.Text = "" Then
            autonomo.INSS = 0
        Else
            autonomo.INSS = funcionalTextBox.Text
        End If

        If patronalTextBox.Text = "" Then
            autonomo.INSSP = 0
        Else
            autonomo.INSSP = patronalTextBox.Text
        End If

        If IRRFTextBox.Text = "" Then
            autonomo.IRRF = 0
        Else
            autonomo.IRRF = IRRFTextBox.Text
        End If

        If ISSTextBox.Text = "" Then
            autonomo.ISS = 0
        Else
            autonomo.ISS = ISSTextBox.Text
        End If

        autonomo.LIQUIDO = TotalTextBox.Text
        autonomo.DESCRICAO = observacaoTextBox.Text

        Return autonomo
    End Function
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        Dim results As Boolean

        ' Deletion is allowed only when the business layer reports a stored calculation for this
        ' code; Status 0 means there is nothing to delete.
        Dim Status As Integer = New Business.CalculoAutonomoBusiness().VerificaCalculoAutonomo(codigoTextBox.Text)

        If Status = 0 Then
            MsgBox("O Autônomo não possui calculo para exclusão!", MsgBoxStyle.Information)
        Else

            If codigoTextBox.Text = "" Then
                MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Else

                If MsgBox("Tem certeza que deseja excluir o lançamento? ", vbQuestion + vbYesNo) = vbYes Then

                    ' After confirmation, the calculation and then the worker record are removed
                    ' through DeleteCalculo and DeleteAutonono, and the amount boxes are cleared.
                    results = New Business.CalculoAutonomoBusiness().DeleteCalculo(codigoTextBox.Text)
                    results = New Business.CalculoAutonomoBusiness().DeleteAutonono(codigoTextBox.Text)

                    Limpar()

                End If

            End If
        End If

    End Sub
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        ' Reloads only the saved calculation and, unlike Load, never falls back to the base
        ' record. When there is none, the boxes are cleared, and Carregar(Nothing) leaves them
        ' that way.
        autonomo = New Business.CalculoAutonomoBusiness().GetCalculoAutonomo(codigoTextBox.Text)

        If autonomo Is Nothing Then
            Limpar()
        End If

        Carregar(autonomo)

        Trava(EnumHelper.Botoes.Inicio)
    End Sub
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim frm As New PesquisaCalculoAutonomoForm
        Dim result As DialogResult

        result = frm.ShowDialog

        ' Nothing is loaded when the search closes without a code. The search lists saved
        ' calculations only, so Alterar keeps the one loaded.
        If frm.codigo IsNot Nothing Then
            ' The search returns a worker code, and the saved calculation for that code replaces
            ' the current record.
            autonomo = New Business.CalculoAutonomoBusiness().GetCalculoAutonomo(frm.codigo)
            Carregar(autonomo)
            Ocorrencia = 0
        End If
        frm.Dispose()


    End Sub
    ''' <summary>
    ''' Clears the payment fields but leaves code, digit, name and category as they are. Writing "0"
    ''' to the amount boxes fires their TextChanged handlers, which recompute and reformat the
    ''' related boxes.
    ''' </summary>
    Public Sub Limpar()

        dataPagamentoTextBox.Text = ""
        categoriaeSocialTextBox.Text = ""
        ocorrenciaTextBox.Text = ""
        rendimentoTextBox.Text = "0"
        funcionalTextBox.Text = "0"
        patronalTextBox.Text = "0"
        IRRFTextBox.Text = "0"
        ISSTextBox.Text = "0"
        TotalTextBox.Text = "0"
        observacaoTextBox.Text = ""

    End Sub

    ''' <summary>
    ''' Recomputes every derived amount on each change to the income text, which includes each
    ''' keystroke. The company record and the employer's tax classification are read from the
    ''' business layer on every pass. The INSS base is capped at SMTAB_04 together with any base
    ''' from other companies, and the tax classification chooses the INSS rate.
    ''' </summary>
    Private Sub rendimentoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rendimentoTextBox.TextChanged

        Dim empresa As Business.Empresa = New Business.EmpresaBusiness().GetLast()

        Dim ClassificacaoTributaria As String = New Business.InformacaoEmpregadorBusiness().GetInformacaoEmpregador().ClassificacaoTributaria

        Dim Rendimento As Decimal
        Dim INSS As Decimal
        Dim TotalINSS As Decimal
        Dim outrasEmpresas As Decimal

        ' Writing "0" here re-enters this handler once. On that nested pass the text is already
        ' "0", so nothing further changes. The "0" is left selected, so the next digit typed
        ' replaces it instead of going in before it.
        If rendimentoTextBox.Text = "" Or rendimentoTextBox.Text = "0" Then
            funcionalTextBox.Text = 0
            patronalTextBox.Text = 0
            IRRFTextBox.Text = 0
            TotalTextBox.Text = 0
            rendimentoTextBox.Text = 0
            rendimentoTextBox.SelectAll()
        End If

        ' Numeric comparison of the text, so this block runs only for a nonzero income.
        If rendimentoTextBox.Text <> 0 Then
            Rendimento = rendimentoTextBox.Text
            TotalINSS = 0

            ' INSS base already recorded for this worker at other companies; it uses up part of
            ' the same cap.
            outrasEmpresas = New Business.CalculoAutonomoBusiness().SomaBaseInssOutrasEmpresa(codigoTextBox.Text)

            If outrasEmpresas > 0 Then
                ' Example with SMTAB_04 at 8000: other companies 6000 plus income 3000 gives 9000,
                ' so Dif is 1000 and the base is 2000. With other companies already at 8000 or
                ' more, the base is 0.
                If outrasEmpresas >= empresa.SMTAB_04 Then
                    Rendimento = 0
                Else
                    Dim total As Decimal
                    total = Rendimento + outrasEmpresas
                    If total > empresa.SMTAB_04 Then
                        Dim Dif As Double
                        Dif = total - empresa.SMTAB_04
                        Rendimento = Rendimento - Dif
                    End If
                End If
            Else
                ' With no other companies, only the income itself is capped: with the cap at 8000,
                ' an income of 9000 is taxed on 8000.
                If Rendimento > empresa.SMTAB_04 Then
                    Rendimento = empresa.SMTAB_04
                End If
            End If

            ' The rate is 20 percent for classification "80" and 11 percent otherwise, multiplied
            ' here and divided by 100 below. A base of 2000 at 11 percent gives 220.
            If ClassificacaoTributaria = "80" Then
                TotalINSS = Rendimento * 20
            Else
                TotalINSS = Rendimento * 11
            End If

            INSS = TotalINSS / 100
            funcionalTextBox.Text = FormatNumber(INSS, 2)
        End If

        'Calculo INSS Patronal
        If rendimentoTextBox.Text <> 0 Then
            If ClassificacaoTributaria <> "80" Then 'Se classificação tributária igual a 80 Optante, o calculo é zero
                Dim PATRONAL As Decimal
                Dim TOTALPATRONAL As Decimal
                ' The employer share uses the full income, not the capped base: an income of 3000
                ' gives 600.
                PATRONAL = rendimentoTextBox.Text
                TOTALPATRONAL = PATRONAL * 20 / 100
                patronalTextBox.Text = FormatNumber(TOTALPATRONAL, 2)
            Else
                patronalTextBox.Text = FormatNumber(0, 2)
            End If
        End If

        If rendimentoTextBox.Text <> 0 Then
            ' Must run after the INSS box has been written above, because the IRRF base is income
            ' minus that box.
            CALCULO_IRRF_AUTONOMO()
        End If

        If rendimentoTextBox.Text <> 0 Then

            ' ISS is the worker's stored percentage of the full income (3000 at 5 gives 150). When
            ' PorcISS is Nothing, the ISS box keeps whatever value it already had.
            Dim autonomoAliquota = New Business.CadastroAutonomoBusiness().VerificaPorcISS(codigoTextBox.Text)

            If Not IsNothing(autonomoAliquota.PorcISS) Then
                Dim t_rendimento As String = rendimentoTextBox.Text
                ISSTextBox.Text = FormatNumber(((t_rendimento * autonomoAliquota.PorcISS) / 100), 2)
            End If
        End If

        If rendimentoTextBox.Text <> 0 Then

            ' Blank boxes are set to 0 before the subtraction so the numeric conversion does not
            ' fail.
            If IRRFTextBox.Text = "" Then
                IRRFTextBox.Text = 0
            End If

            If ISSTextBox.Text = "" Then
                ISSTextBox.Text = 0
            End If

            If funcionalTextBox.Text = "" Then
                funcionalTextBox.Text = 0
            End If

            If rendimentoTextBox.Text = "" Then
                rendimentoTextBox.Text = 0
            End If

            ' Net is income minus INSS, IRRF and ISS; the employer share is not deducted. Example:
            ' 3000 − 220 − 0 − 150 gives 2630,00.
            TotalTextBox.Text = FormatNumber(rendimentoTextBox.Text - funcionalTextBox.Text - IRRFTextBox.Text - ISSTextBox.Text, 2)

        End If

    End Sub

    ''' <summary>
    ''' Same bracket search as CALCULO_IRRF_AUTONOMO, without the negative clamp or the later
    ''' reduction. It cuts the tax to two decimals through its text: "123,4567" has its comma at
    ''' position 4, so Mid keeps 6 characters, "123,45", which truncates rather than rounds. That
    ''' only works when the text uses a comma. Any error is silently discarded.
    ''' </summary>
    Public Function CALCULO_IRRF_AUTONOMO_()
        'Calcula Imposto de Renda do Autônomo
        Try

            Dim SubTotal As Decimal = 0
            Dim IR As Decimal = 0
            Dim TotalGeralIR As Decimal = 0
            Dim DadoFirma As Business.Firma = New Business.FirmaBusiness().BuscaDeducaoCalculo()
            SubTotal = 0
            ' Base is gross income minus the INSS box.
            TotalGeralIR = rendimentoTextBox.Text - funcionalTextBox.Text

            ' A base at or below TETOIR matches no bracket, so IR stays 0.
            If TotalGeralIR > DadoFirma.TETOIR And TotalGeralIR <= DadoFirma.FXIRRF_01 Then
                IR = ((TotalGeralIR * DadoFirma.ALIQIRRF_01) / 100) - DadoFirma.DEDIRRF_01
            ElseIf TotalGeralIR > DadoFirma.FXIRRF_01 And TotalGeralIR <= DadoFirma.FXIRRF_02 Then
                IR = ((TotalGeralIR * DadoFirma.ALIQIRRF_02) / 100) - DadoFirma.DEDIRRF_02
            ElseIf TotalGeralIR > DadoFirma.FXIRRF_02 And TotalGeralIR <= DadoFirma.FXIRRF_03 Then
                IR = ((TotalGeralIR * DadoFirma.ALIQIRRF_03) / 100) - DadoFirma.DEDIRRF_03
            ElseIf TotalGeralIR > DadoFirma.FXIRRF_03 And TotalGeralIR <= DadoFirma.FXIRRF_04 Then
                IR = ((TotalGeralIR * DadoFirma.ALIQIRRF_04) / 100) - DadoFirma.DEDIRRF_04
            ElseIf TotalGeralIR > DadoFirma.FXIRRF_04 Then
                IR = ((TotalGeralIR * DadoFirma.ALIQIRRF_05) / 100) - DadoFirma.DEDIRRF_05
            End If

            Dim PosicaoVirgula As Integer = InStr(IR, ",")

            If PosicaoVirgula > 0 Then
                PosicaoVirgula = PosicaoVirgula + 2
                IR = Mid(IR, 1, PosicaoVirgula)
            End If

            If IR > DadoFirma.MINIMO_IR Then
                IRRFTextBox.Text = IR
            Else
                IRRFTextBox.Text = FormatNumber(0, 2)
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Takes the income and INSS boxes, finds the bracket for income minus INSS, and applies rate
    ''' percent minus that bracket's deduction. A base at or below TETOIR matches no bracket, so IR
    ''' stays 0. Example with a bracket of rate 15 and deduction 300: a base of 3000 gives 450 − 300
    ''' = 150. Any error shows a message and leaves the IRRF box unchanged.
    ''' </summary>
    Public Function CALCULO_IRRF_AUTONOMO()
        Try
            Dim IR As Decimal = 0
            Dim BaseCalculoAntes As Decimal = 0
            Dim TotalGeralIR As Decimal = 0
            Dim INSS As Decimal = 0
            Dim DadoFirma As Business.Firma = New Business.FirmaBusiness().BuscaDeducaoCalculo()

            TotalGeralIR = rendimentoTextBox.Text
            INSS = funcionalTextBox.Text
            BaseCalculoAntes = TotalGeralIR - INSS

            If BaseCalculoAntes > DadoFirma.TETOIR And BaseCalculoAntes <= DadoFirma.FXIRRF_01 Then
                IR = ((BaseCalculoAntes * DadoFirma.ALIQIRRF_01) / 100) - DadoFirma.DEDIRRF_01
            ElseIf BaseCalculoAntes > DadoFirma.FXIRRF_01 And BaseCalculoAntes <= DadoFirma.FXIRRF_02 Then
                IR = ((BaseCalculoAntes * DadoFirma.ALIQIRRF_02) / 100) - DadoFirma.DEDIRRF_02
            ElseIf BaseCalculoAntes > DadoFirma.FXIRRF_02 And BaseCalculoAntes <= DadoFirma.FXIRRF_03 Then
                IR = ((BaseCalculoAntes * DadoFirma.ALIQIRRF_03) / 100) - DadoFirma.DEDIRRF_03
            ElseIf BaseCalculoAntes > DadoFirma.FXIRRF_03 And BaseCalculoAntes <= DadoFirma.FXIRRF_04 Then
                IR = ((BaseCalculoAntes * DadoFirma.ALIQIRRF_04) / 100) - DadoFirma.DEDIRRF_04
            ElseIf BaseCalculoAntes > DadoFirma.FXIRRF_04 Then
                IR = ((BaseCalculoAntes * DadoFirma.ALIQIRRF_05) / 100) - DadoFirma.DEDIRRF_05
            End If

            ' The deduction can exceed the product near the lower edge of a bracket, so negatives
            ' are clamped to zero.
            If IR < 0 Then
                IR = 0
            End If

            ' From the year in the condition onward, the reduction is applied, using gross income
            ' rather than the base after INSS.
            If [Shared].Ano >= 2026 Then
                IR = AplicarReducaoIRRF2026(TotalGeralIR, IR)
            End If

            ' A tax at or below MINIMO_IR is shown as 0,00.
            If IR > DadoFirma.MINIMO_IR Then
                IRRFTextBox.Text = FormatNumber(IR, 2)
            Else
                IRRFTextBox.Text = FormatNumber(0, 2)
            End If

        Catch ex As Exception
            MsgBox("Erro ao calcular IRRF do autônomo: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' For income up to 5000 the whole tax is removed. Up to 7350 the reduction is 978.62 −
    ''' 0.133145 × income, clamped between 0 and the tax. Above 7350 nothing is removed. Example: an
    ''' income of 6000 gives 978.62 − 798.87 = 179.75, so a tax of 400 becomes 220.25. The result is
    ''' never negative.
    ''' </summary>
    Private Function AplicarReducaoIRRF2026(ByVal rendimentoTributavel As Decimal, ByVal impostoCalculado As Decimal) As Decimal
        Dim reducao As Decimal = 0

        If rendimentoTributavel <= 5000D Then
            reducao = impostoCalculado
        ElseIf rendimentoTributavel <= 7350D Then
            reducao = 978.62D - (0.133145D * rendimentoTributavel)

            If reducao < 0 Then
                reducao = 0
            End If

            If reducao > impostoCalculado Then
                reducao = impostoCalculado
            End If
        End If

        Dim impostoAposReducao As Decimal = impostoCalculado - reducao

        If impostoAposReducao < 0 Then
            impostoAposReducao = 0
        End If

        Return impostoAposReducao
    End Function

    ''' <summary>
    ''' On leaving the box, a blank becomes 0, and the value is then shown with two decimals; the
    ''' five amount boxes below do the same.
    ''' </summary>
    Private Sub rendimentoTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles rendimentoTextBox.Validating
        If rendimentoTextBox.Text = "" Then
            rendimentoTextBox.Text = 0
        End If
        rendimentoTextBox.Text = FormatNumber(rendimentoTextBox.Text, 2)
    End Sub
    Private Sub funcionalTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles funcionalTextBox.Validating
        If funcionalTextBox.Text = "" Then
            funcionalTextBox.Text = 0
        End If
        funcionalTextBox.Text = FormatNumber(funcionalTextBox.Text, 2)
    End Sub
    Private Sub patronalTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles patronalTextBox.Validating
        If patronalTextBox.Text = "" Then
            patronalTextBox.Text = 0
        End If
        patronalTextBox.Text = FormatNumber(patronalTextBox.Text, 2)
    End Sub
    Private Sub IRRFTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles IRRFTextBox.Validating
        If IRRFTextBox.Text = "" Then
            IRRFTextBox.Text = 0
        End If
        IRRFTextBox.Text = FormatNumber(IRRFTextBox.Text, 2)

    End Sub
    Private Sub ISSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ISSTextBox.Validating
        If ISSTextBox.Text = "" Then
            ISSTextBox.Text = 0
        End If
        ISSTextBox.Text = FormatNumber(ISSTextBox.Text, 2)

    End Sub
    Private Sub TotalTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TotalTextBox.Validating
        If TotalTextBox.Text = "" Then
            TotalTextBox.Text = 0
        End If
        TotalTextBox.Text = FormatNumber(TotalTextBox.Text, 2)

    End Sub
    ''' <summary>
    ''' Unlike the code boxes, the box itself is passed to Utils.SoDecimal along with the key, and a
    ''' result of 0 discards the key.
    ''' </summary>
    Private Sub rendimentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rendimentoTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub funcionalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcionalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub patronalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles patronalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub IRRFTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IRRFTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub ISSTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ISSTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    Private Sub TotalTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TotalTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoDecimal(KeyAscii, sender)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Reformatting at the end re-enters this handler, but the text is then unchanged, so it stops.
    ''' It reformats only a value written by the code: while the user types in the box, the text
    ''' stays as typed and Validating formats it on leaving. The total is recomputed only when
    ''' there is income.
    ''' </summary>
    Private Sub funcionalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionalTextBox.TextChanged

        If rendimentoTextBox.Text = "" Then
            rendimentoTextBox.Text = 0
        End If
        If funcionalTextBox.Text = "" Then
            funcionalTextBox.Text = 0
        End If
        If IRRFTextBox.Text = "" Then
            IRRFTextBox.Text = 0
        End If
        If ISSTextBox.Text = "" Then
            ISSTextBox.Text = 0
        End If
        If rendimentoTextBox.Text <> 0 Then
            TotalTextBox.Text = FormatNumber(rendimentoTextBox.Text - funcionalTextBox.Text - IRRFTextBox.Text - ISSTextBox.Text, 2)
        End If
        If Not funcionalTextBox.Focused Then funcionalTextBox.Text = FormatNumber(funcionalTextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Fills blanks with 0 only; the employer share never enters the net total, so nothing is
    ''' recomputed here.
    ''' </summary>
    Private Sub patronalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles patronalTextBox.TextChanged
        If rendimentoTextBox.Text = "" Then
            rendimentoTextBox.Text = 0
        End If
        If patronalTextBox.Text = "" Then
            patronalTextBox.Text = 0
        End If
        If [Shared].Empresa = 62 Then

        End If

    End Sub
    Private Sub IRRFTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IRRFTextBox.TextChanged
        If rendimentoTextBox.Text = "" Then
            rendimentoTextBox.Text = 0
        End If
        If funcionalTextBox.Text = "" Then
            funcionalTextBox.Text = 0
        End If
        If IRRFTextBox.Text = "" Then
            IRRFTextBox.Text = 0
        End If
        If ISSTextBox.Text = "" Then
            ISSTextBox.Text = 0
        End If

        ' "0,00" is what FormatNumber(0, 2) gives under a comma-decimal culture. An IRRF zeroed by
        ' the calculation therefore leaves the net total as computed elsewhere, while any other
        ' IRRF value, including one typed by hand, recomputes it.
        If IRRFTextBox.Text <> "0,00" Then
            TotalTextBox.Text = FormatNumber(rendimentoTextBox.Text - funcionalTextBox.Text - IRRFTextBox.Text - ISSTextBox.Text, 2)
        End If
    End Sub
    Private Sub ISSTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ISSTextBox.TextChanged
        If rendimentoTextBox.Text = "" Then
            rendimentoTextBox.Text = 0
        End If
        If funcionalTextBox.Text = "" Then
            funcionalTextBox.Text = 0
        End If
        If IRRFTextBox.Text = "" Then
            IRRFTextBox.Text = 0
        End If
        If ISSTextBox.Text = "" Then
            ISSTextBox.Text = 0
        End If

        ' The total is recomputed only for a nonzero ISS.
        If ISSTextBox.Text <> 0 Then
            TotalTextBox.Text = FormatNumber(rendimentoTextBox.Text - funcionalTextBox.Text - IRRFTextBox.Text - ISSTextBox.Text, 2)
        End If
    End Sub
    Private Sub TotalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TotalTextBox.TextChanged
        If TotalTextBox.Text <> "" Then
        End If
    End Sub

    Private Sub ocorrenciaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ocorrenciaTextBox.LostFocus

        If ocorrenciaTextBox.Text <> "" Then
            ' Numeric comparison, so both "5" and "05" enable the INSS box. Any other non-empty
            ' code disables it, and an empty box leaves it as it was.
            If ocorrenciaTextBox.Text = 5 Then
                funcionalTextBox.Enabled = True
            Else
                funcionalTextBox.Enabled = False
            End If
        End If

    End Sub
    Private Sub dataPagamentoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataPagamentoTextBox.KeyDown
        ' Enter moves through the fields in this order: date, occurrence, category, eSocial
        ' category, income, INSS, employer INSS, IRRF, ISS, total, note, and finally the save
        ' button.
        If e.KeyCode = Keys.Enter Then
            ocorrenciaTextBox.Focus()
        End If
    End Sub
    Private Sub rendimentoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rendimentoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            funcionalTextBox.Focus()
        End If
    End Sub
    Private Sub funcionalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcionalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            patronalTextBox.Focus()
        End If
    End Sub
    Private Sub patronalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles patronalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            IRRFTextBox.Focus()
        End If
    End Sub
    Private Sub IRRFTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IRRFTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ISSTextBox.Focus()
        End If
    End Sub
    Private Sub ISSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ISSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            TotalTextBox.Focus()
        End If
    End Sub
    Private Sub TotalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TotalTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            observacaoTextBox.Focus()
        End If
    End Sub
    Private Sub observacaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub CalculoAutonomoForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus set during Load runs before the form is visible, so it is set again once the form
        ' is shown.
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    ''' <summary>
    ''' After a hand edit to INSS, IRRF is recomputed, since its base is income minus INSS, and then
    ''' the net total. INSS, the employer share and ISS are not recomputed here.
    ''' </summary>
    Private Sub funcionalTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles funcionalTextBox.LostFocus

        If rendimentoTextBox.Text = "" Or rendimentoTextBox.Text = "0" Then
            funcionalTextBox.Text = 0
            patronalTextBox.Text = 0
            IRRFTextBox.Text = 0
            TotalTextBox.Text = 0
            rendimentoTextBox.Text = 0
        End If

        If rendimentoTextBox.Text <> 0 Then
            CALCULO_IRRF_AUTONOMO()
        End If

        If rendimentoTextBox.Text <> 0 Then
            If IRRFTextBox.Text = "" Then
                IRRFTextBox.Text = 0
            End If

            If ISSTextBox.Text = "" Then
                ISSTextBox.Text = 0
            End If

            If funcionalTextBox.Text = "" Then
                funcionalTextBox.Text = 0
            End If

            If rendimentoTextBox.Text = "" Then
                rendimentoTextBox.Text = 0
            End If

            TotalTextBox.Text = FormatNumber(rendimentoTextBox.Text - funcionalTextBox.Text - IRRFTextBox.Text - ISSTextBox.Text, 2)

        End If

    End Sub

    Private Sub categoriaTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles categoriaTextBox.LostFocus
        Dim Resultado

        ' Checks only that some category is registered, not the code typed; a result of 0 keeps
        ' focus in the box.
        Resultado = New Business.CategoriaBusiness().VerificaCategoria()

        If Resultado = 0 Then

            MsgBox("Não há categoria cadastrada!", MsgBoxStyle.Information)
            categoriaTextBox.Focus()

        Else

        End If

    End Sub
    Private Sub categoriaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles categoriaTextBox.TextChanged
        ' Only "2", "13" and "15" get a description; any other code clears it.
        If categoriaTextBox.Text = "2" OrElse categoriaTextBox.Text = "13" OrElse categoriaTextBox.Text = "15" Then
            descricaoCategoriaTextBox.Text = New Business.CategoriaBusiness().GetNome(categoriaTextBox.Text)
        Else
            descricaoCategoriaTextBox.Text = ""
        End If
    End Sub

    Private Sub categoriaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles categoriaTextBox.KeyDown
        ' Same search and focus rule as the occurrence box: Enter on an empty box opens the
        ' category search, and Enter with a code moves on to the eSocial category box.
        If e.KeyCode = Keys.Enter Then
            If categoriaTextBox.Text = "" Then

                Dim frm As New PesquisaCategoriaForm
                Dim result As DialogResult

                result = frm.ShowDialog
                categoriaTextBox.Text = frm.codigo
                frm.Dispose()

            End If
        End If

        If categoriaTextBox.Text <> "" Then
            If e.KeyCode = Keys.Enter Then
                categoriaeSocialTextBox.Focus()
            End If
        Else
            categoriaTextBox.Focus()
        End If
    End Sub

    Private Sub categoriaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles categoriaTextBox.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub


End Class

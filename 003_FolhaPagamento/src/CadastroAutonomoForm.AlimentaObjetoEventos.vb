' Builds a CadastroAutonomo object from the values on the self-employed worker registration form,
' and handles the form's record actions: delete, cancel, search and first/previous/next/last
' navigation. Navigation, search and cancel, and a successful delete, pass the record they fetch
' to Carregar to fill the form; delete, search and cancel also keep it in the class-level field
' autonomo. The operacao field decides which record Cancel returns to. Most text boxes have a
' KeyPress handler that passes the typed character through SoNumeros, or SoDecimal for the ISS
' box, and drops it when the helper returns zero. A TextChanged handler and AlimentaCidadeIBGE
' link the birthplace IBGE code and the city name in both directions.
Imports Business
Imports Business.EnumHelper
Partial Public Class CadastroAutonomoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every relevant control into a new CadastroAutonomo and returns it without saving
    ''' anything. Combo boxes are turned into stored codes in three ways: by comparing the exact
    ''' display text, by taking SelectedIndex (sometimes plus one), or by copying the text as it is.
    ''' Empty optional boxes become Nothing rather than an empty string. The conversions throw on
    ''' bad input, so a caller must check the form first.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.CadastroAutonomo

        Dim cadastroAutonomo As New CadastroAutonomo

        ' CInt throws InvalidCastException when the code box is empty or not numeric, so a record
        ' cannot be built without a code.
        cadastroAutonomo.Codigo = CInt(codigoTextBox.Text)
        ' DIGITO is always set to "0" here and is not read from the form.
        cadastroAutonomo.DIGITO = "0"
        cadastroAutonomo.NOME = nomeTextBox.Text
        ' CDate parses using the current culture, so the typed text must be a date that culture
        ' accepts; an empty box throws, just as it does for the start date two lines below.
        cadastroAutonomo.DTNASC = CDate(dataNascimentoTextBox.Text)
        cadastroAutonomo.CPF = CPFTextBox.Text
        cadastroAutonomo.DtInicio = CDate(dataInicioAtividadeTextBox.Text)

        ' Only Checked counts as active. An Indeterminate check box is stored as False.
        If ativoCheckBox.CheckState = CheckState.Checked Then
            cadastroAutonomo.Ativo = True
        Else
            cadastroAutonomo.Ativo = False
        End If

        ' Each marital-status test is a separate If and compares the exact item text. Text that
        ' matches no item leaves ESTCIVIL unassigned. For example, "Companheiro (a)" is stored as
        ' "M" and "Divorciado (a)" as "I".
        If estadoCivilComboBox.Text = "Solteiro (a)" Then
            cadastroAutonomo.ESTCIVIL = "S"
        End If

        If estadoCivilComboBox.Text = "Casado (a)" Then
            cadastroAutonomo.ESTCIVIL = "C"
        End If

        If estadoCivilComboBox.Text = "Companheiro (a)" Then
            cadastroAutonomo.ESTCIVIL = "M"
        End If

        If estadoCivilComboBox.Text = "Viúvo (a)" Then
            cadastroAutonomo.ESTCIVIL = "V"
        End If

        If estadoCivilComboBox.Text = "Separado (a)" Then
            cadastroAutonomo.ESTCIVIL = "D"
        End If

        If estadoCivilComboBox.Text = "Desquitado (a)" Then
            cadastroAutonomo.ESTCIVIL = "E"
        End If

        If estadoCivilComboBox.Text = "Divorciado (a)" Then
            cadastroAutonomo.ESTCIVIL = "I"
        End If

        ' An empty selection stores "". Any other text that is neither Feminino nor Masculino
        ' leaves SEXO unassigned.
        If sexoComboBox.Text = "" Then
            cadastroAutonomo.SEXO = ""
        ElseIf sexoComboBox.Text = "Feminino" Then
            cadastroAutonomo.SEXO = "F"
        ElseIf sexoComboBox.Text = "Masculino" Then
            cadastroAutonomo.SEXO = "M"
        End If

        ' COR stores the zero-based index as text, so the first item gives "0" and no selection
        ' gives "-1".
        cadastroAutonomo.COR = CStr(corComboBox.SelectedIndex)

        ' ALVARA and DEFICIENTE add one to the index. The first item becomes "1" and no selection
        ' becomes "0".
        cadastroAutonomo.ALVARA = CStr(alvaraComboBox.SelectedIndex + 1)


        cadastroAutonomo.DEFICIENTE = CStr(deficienteFisicoComboBox.SelectedIndex + 1)


        ' TIPODEFICIENCIA uses the zero-based index, unlike the two fields above, and is Nothing
        ' when nothing is selected.
        If tipoCaracteristicasComboBox.SelectedIndex = -1 Then
            cadastroAutonomo.TIPODEFICIENCIA = Nothing
        Else
            cadastroAutonomo.TIPODEFICIENCIA = CStr(tipoCaracteristicasComboBox.SelectedIndex)
        End If

        ' The stored education code is the two-digit prefix of the matched item. For example, "07
        ' - Ensino médio completo" gives "07". No selection gives Nothing. Typed text that matches
        ' no item leaves INSTRAIS unassigned.
        If tipoInstrucaoComboBox.SelectedIndex = -1 Then
            cadastroAutonomo.INSTRAIS = Nothing
        ElseIf tipoInstrucaoComboBox.Text = "01 - Analfabeto" Then
            cadastroAutonomo.INSTRAIS = "01"
        ElseIf tipoInstrucaoComboBox.Text = "02 - Até o 5º ano incompleto do Ensino Fundamental (antiga 4ª serie)" Then
            cadastroAutonomo.INSTRAIS = "02"
        ElseIf tipoInstrucaoComboBox.Text = "03 - 5º ano completo do Ensino Fundamental" Then
            cadastroAutonomo.INSTRAIS = "03"
        ElseIf tipoInstrucaoComboBox.Text = "04 - Do 6º ao 9º ano do Ensino Fundamental incompleto (antiga 5ª 8ª serie)" Then
            cadastroAutonomo.INSTRAIS = "04"
        ElseIf tipoInstrucaoComboBox.Text = "05 - Ensino Fundamental completo" Then
            cadastroAutonomo.INSTRAIS = "05"
        ElseIf tipoInstrucaoComboBox.Text = "06 - Ensino médio incompleto" Then
            cadastroAutonomo.INSTRAIS = "06"
        ElseIf tipoInstrucaoComboBox.Text = "07 - Ensino médio completo" Then
            cadastroAutonomo.INSTRAIS = "07"
        ElseIf tipoInstrucaoComboBox.Text = "08 - Educação superior incompleta" Then
            cadastroAutonomo.INSTRAIS = "08"
        ElseIf tipoInstrucaoComboBox.Text = "09 - Educação superior completa" Then
            cadastroAutonomo.INSTRAIS = "09"
        ElseIf tipoInstrucaoComboBox.Text = "10 - Mestrado completo" Then
            cadastroAutonomo.INSTRAIS = "10"
        ElseIf tipoInstrucaoComboBox.Text = "11 - Doutorado completo" Then
            cadastroAutonomo.INSTRAIS = "11"
        ElseIf tipoInstrucaoComboBox.Text = "12 - Ensino técnico" Then
            cadastroAutonomo.INSTRAIS = "12"
        ElseIf tipoInstrucaoComboBox.Text = "13 - Pós-Doutorado" Then
            cadastroAutonomo.INSTRAIS = "13"
        ElseIf tipoInstrucaoComboBox.Text = "14 - Especialização" Then
            cadastroAutonomo.INSTRAIS = "14"
        End If

        ' CIDADE takes the description box, which the IBGE lookup fills from
        ' codigoNaturalidadeTextBox. The birthplace code itself is not copied.
        cadastroAutonomo.CIDADE = descricaoNaturalidadeTextBox.Text
        cadastroAutonomo.PaisNascimento = codigoPaisTextBox.Text
        ' NACRAIS is numeric and repeats the item's prefix. For example, "21 - Argentino" gives
        ' 21, and an empty box gives 0. Text that matches none of the listed items leaves the
        ' field unassigned.
        If nacionalidadeComboBox.Text = "" Then
            cadastroAutonomo.NACRAIS = 0
        ElseIf nacionalidadeComboBox.Text = "10 - Brasileiro" Then
            cadastroAutonomo.NACRAIS = 10
        ElseIf nacionalidadeComboBox.Text = "20 - Naturalizado Brasileiro" Then
            cadastroAutonomo.NACRAIS = 20
        ElseIf nacionalidadeComboBox.Text = "21 - Argentino" Then
            cadastroAutonomo.NACRAIS = 21
        ElseIf nacionalidadeComboBox.Text = "22 - Boliviano" Then
            cadastroAutonomo.NACRAIS = 22
        ElseIf nacionalidadeComboBox.Text = "23 - Chileno" Then
            cadastroAutonomo.NACRAIS = 23
        ElseIf nacionalidadeComboBox.Text = "24 - Paraguaio" Then
            cadastroAutonomo.NACRAIS = 24
        ElseIf nacionalidadeComboBox.Text = "25 - Uruguaio" Then
            cadastroAutonomo.NACRAIS = 25
        ElseIf nacionalidadeComboBox.Text = "30 - Alemão" Then
            cadastroAutonomo.NACRAIS = 30
        ElseIf nacionalidadeComboBox.Text = "31 - Belga" Then
            cadastroAutonomo.NACRAIS = 31
        ElseIf nacionalidadeComboBox.Text = "32 - Britânico" Then
            cadastroAutonomo.NACRAIS = 32
        ElseIf nacionalidadeComboBox.Text = "34 - Canadense" Then
            cadastroAutonomo.NACRAIS = 34
        ElseIf nacionalidadeComboBox.Text = "35 - Espanhol" Then
            cadastroAutonomo.NACRAIS = 35
        ElseIf nacionalidadeComboBox.Text = "36 - Norte Americano(EUA)" Then
            cadastroAutonomo.NACRAIS = 36
        ElseIf nacionalidadeComboBox.Text = "37 - Francês" Then
            cadastroAutonomo.NACRAIS = 37
        ElseIf nacionalidadeComboBox.Text = "38 - Suiço" Then
            cadastroAutonomo.NACRAIS = 38
        ElseIf nacionalidadeComboBox.Text = "39 - Italiano" Then
            cadastroAutonomo.NACRAIS = 39
        ElseIf nacionalidadeComboBox.Text = "41 - Japonês" Then
            cadastroAutonomo.NACRAIS = 41
        ElseIf nacionalidadeComboBox.Text = "42 - Chinês" Then
            cadastroAutonomo.NACRAIS = 42
        ElseIf nacionalidadeComboBox.Text = "43 - Coreano" Then
            cadastroAutonomo.NACRAIS = 43
        ElseIf nacionalidadeComboBox.Text = "45 - Português" Then
            cadastroAutonomo.NACRAIS = 45
        ElseIf nacionalidadeComboBox.Text = "48 - Outros Latino Americano" Then
            cadastroAutonomo.NACRAIS = 48
        ElseIf nacionalidadeComboBox.Text = "49 - Outros Asiáticos" Then
            cadastroAutonomo.NACRAIS = 49
        ElseIf nacionalidadeComboBox.Text = "50 - Outros" Then
            cadastroAutonomo.NACRAIS = 50
        End If

        ' The arrival year is optional. An empty box gives Nothing; otherwise CInt converts the
        ' digits that the KeyPress filter allowed.
        If anoChegadaTextBox.Text = "" Then
            cadastroAutonomo.ANOCHEGRAIS = Nothing
        Else
            cadastroAutonomo.ANOCHEGRAIS = CInt(anoChegadaTextBox.Text)
        End If

        cadastroAutonomo.NomePai = nomePaiTextBox.Text
        cadastroAutonomo.NomeMae = nomeMaeTextBox.Text
        ' The address fields, including the logradouro type, city code, UF and both CEP parts, are
        ' copied as raw text with no lookup or validation.
        cadastroAutonomo.TipoLogradouro = codigoLogadouroTextBox.Text
        cadastroAutonomo.ENDERECO = enderecoTextBox.Text
        cadastroAutonomo.Numero = numeroEnderecoTextBox.Text
        cadastroAutonomo.Complemento = complementoTextBox.Text
        cadastroAutonomo.BAIRRO = bairroTextBox.Text
        cadastroAutonomo.CodigoCidade = codigoCidadeEnderecoTextBox.Text
        cadastroAutonomo.UF = ufEnderecoTextBox.Text
        cadastroAutonomo.CEP = CEPTextBox.Text
        cadastroAutonomo.EXT_CEP = CEPComplementoTextBox.Text

        ' CInt throws OverflowException above 2147483647. For example, a ten-digit value such as
        ' 9999999999 in the DDD or telephone box cannot be converted.
        If DDDTextBox.Text = "" Then
            cadastroAutonomo.DDD = Nothing
        Else
            cadastroAutonomo.DDD = CInt(DDDTextBox.Text)
        End If

        If telefoneTextBox.Text = "" Then
            cadastroAutonomo.TELEFONE = Nothing
        Else
            cadastroAutonomo.TELEFONE = CInt(telefoneTextBox.Text)
        End If

        ' The document fields are copied as typed. The professional card state comes from the
        ' combo's text, not its index.
        cadastroAutonomo.RG = RGTextBox.Text
        cadastroAutonomo.NROPROF = numeroCarteiraTextBox.Text
        cadastroAutonomo.SERIEPROF = serieTextBox.Text
        cadastroAutonomo.UFPROF = ufCarteiraComboBox.Text

        ' Only the exact text "PASEP" gives "1". Every other value, including an empty box, gives
        ' "2".
        If tipoInscricaoComboBox.Text = "PASEP" Then
            cadastroAutonomo.TipoInscricao = "1"
        Else
            cadastroAutonomo.TipoInscricao = "2"
        End If

        ' PIS holds the registration number whatever type was chosen, so a PASEP number is stored
        ' here too.
        cadastroAutonomo.PIS = numeroInscricaoTextBox.Text

        ' Section, secretariat and workplace are optional codes. An empty box is stored as Nothing
        ' so that no empty string is saved.
        If secaoTextBox.Text = "" Then
            cadastroAutonomo.Secao = Nothing
        Else
            cadastroAutonomo.Secao = secaoTextBox.Text
        End If

        If secretariaTextBox.Text = "" Then
            cadastroAutonomo.CodSecretaria = Nothing
        Else
            cadastroAutonomo.CodSecretaria = secretariaTextBox.Text
        End If

        If localTrabalhoTextBox.Text = "" Then
            cadastroAutonomo.LocalTrabalho = Nothing
        Else
            cadastroAutonomo.LocalTrabalho = localTrabalhoTextBox.Text
        End If

        ' An empty box and the exact text "0,00" both give Nothing. Other zero forms such as "0"
        ' still reach CDec and give 0. CDec follows the current culture, so "5,50" becomes 5.5
        ' under a comma-decimal culture.
        If ISSTextBox.Text = "" Or ISSTextBox.Text = "0,00" Then
            cadastroAutonomo.PorcISS = Nothing
        Else
            cadastroAutonomo.PorcISS = CDec(ISSTextBox.Text)
        End If

        ' The function code is optional. An empty box gives Nothing; otherwise the raw text is
        ' kept.
        If funcaoTextBox.Text = "" Then
            cadastroAutonomo.Cod_fun = Nothing

        Else
            cadastroAutonomo.Cod_fun = funcaoTextBox.Text
        End If

        cadastroAutonomo.CBO = CBOTextBox.Text
        ' Ativid keeps the zero-based index, so no selection gives -1. TipMovto adds one, so its
        ' first item gives 1 and no selection gives 0.
        cadastroAutonomo.Ativid = atividadeComboBox.SelectedIndex
        cadastroAutonomo.TipMovto = tipoDadosContratuaisComboBox.SelectedIndex + 1

        ' An empty DIRF revenue code falls back to "0588", so the field is never stored empty.
        If codigoRetDirfTextBox.Text = "" Then
            cadastroAutonomo.CodigoReceitaDirf = "0588"
        Else
            cadastroAutonomo.CodigoReceitaDirf = codigoRetDirfTextBox.Text
        End If


        ' Only a Checked state sets the SEFIP and eSocial flags; every other state gives False.
        If geraSefipCheckBox.CheckState = CheckState.Checked Then
            cadastroAutonomo.GeraSefip = True
        Else
            cadastroAutonomo.GeraSefip = False
        End If

        If NaoGeraEsocialCheckBox.CheckState = CheckState.Checked Then
            cadastroAutonomo.NaoGerarEsocial = True
        Else
            cadastroAutonomo.NaoGerarEsocial = False
        End If


        Return cadastroAutonomo

    End Function

#Region "==================== Eventos Click ===================="

    ''' <summary>
    ''' Deletion requires a loaded code and name, a Yes to the confirmation, and a zero from
    ''' VerificaMovimentacao. VerificaCalculoAutonomo only decides whether a second confirmation is
    ''' asked. Both branches then run the same three deletions in the same order.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        Dim bolContinua As Boolean = True


        ' An empty code or name means no record is loaded. The check also keeps the CInt calls
        ' below from running on empty text.
        If codigoTextBox.Text = "" Or nomeTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Tem certeza que deseja excluir o Autônomo:" & vbCrLf & " " & codigoTextBox.Text & " - " & nomeTextBox.Text & "?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
            ' Any nonzero count from VerificaMovimentacao blocks the deletion completely and shows
            ' a message.
            Dim vCont As Integer = New CalculoAutonomoBusiness().VerificaMovimentacao(CInt(codigoTextBox.Text))
            If vCont = 0 Then

                Dim VReg As Integer = New CalculoAutonomoBusiness().VerificaCalculoAutonomo(CInt(codigoTextBox.Text))
                ' A calculation in the current period does not block the deletion. It only adds a
                ' second Yes/No question; answering No exits without deleting.
                If VReg > 0 Then
                    If MsgBox("Existe calculo para Autônomo nesta competência, tem certeza que deseja excluir?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
                        ' The worker record is deleted first, then the calculation rows, then
                        ' DeleteAutonono. A failed call skips the remaining ones and leaves
                        ' bolContinua False.
                        bolContinua = bolContinua AndAlso New CadastroAutonomoBusiness().Delete(CInt(codigoTextBox.Text))
                        bolContinua = bolContinua AndAlso New CalculoAutonomoBusiness().Delete(CInt(codigoTextBox.Text))
                        bolContinua = bolContinua AndAlso New CalculoAutonomoBusiness().DeleteAutonono(CInt(codigoTextBox.Text))
                    Else
                        Exit Sub
                    End If
                Else
                    ' With no calculation found, the same three deletions run without the extra
                    ' question.
                    bolContinua = bolContinua AndAlso New CadastroAutonomoBusiness().Delete(CInt(codigoTextBox.Text))
                    bolContinua = bolContinua AndAlso New CalculoAutonomoBusiness().Delete(CInt(codigoTextBox.Text))
                    bolContinua = bolContinua AndAlso New CalculoAutonomoBusiness().DeleteAutonono(CInt(codigoTextBox.Text))
                End If
            Else
                MsgBox("O autônomo não pode ser excluído, existe movimentação em outros meses!", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        ' bolContinua starts True. If the user answers No to either question, the sub exits
        ' before this point and the form is left untouched.
        If bolContinua = False Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)

        Else

            ' The deleted code no longer exists, so the last record is loaded instead. It is kept
            ' in autonomo for later actions.
            autonomo = New CadastroAutonomoBusiness().GetLast
            Carregar(autonomo)

        End If

    End Sub

    ''' <summary>
    ''' Discards unsaved edits. When operacao is Novo, the typed code has no stored record yet, so
    ''' the last record is reloaded. Otherwise the record is fetched again by its code; CInt throws
    ''' if the code box was cleared.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        If (operacao = EnumHelper.OperacaoNet.Novo) Then
            autonomo = New CadastroAutonomoBusiness().GetLast
        Else
            autonomo = New CadastroAutonomoBusiness().GetAutonomo(CInt(codigoTextBox.Text))
        End If
        Carregar(autonomo)
        calcularButton.Enabled = True
        ' Selects the second-to-last tab. For example, with five tabs this is index 3.
        TabControl.SelectTab(TabControl.TabCount - 2)
        ' Botoes.Inicio resets the toolbar buttons and panels through Utils.Trava after the edit
        ' is abandoned.
        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' Opens the search dialog modally. A record is loaded only when the dialog leaves codigo set.
    ''' The dialog is disposed in both cases.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim form As New PesquisaCadastroAutonomoForm
        Dim vResul As DialogResult = form.ShowDialog()

        If form.codigo IsNot Nothing Then
            autonomo = New CadastroAutonomoBusiness().GetAutonomo(CInt(form.codigo))
            Carregar(autonomo)
        End If
        form.Dispose()

    End Sub

    ''' <summary>
    ''' Shows a wait cursor while the first record is fetched and loaded.
    ''' </summary>
    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click

        Dim leitura As CadastroAutonomo
        Me.Cursor = Cursors.WaitCursor
        leitura = New CadastroAutonomoBusiness().GetFirst
        Carregar(leitura)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' GetPrevious receives the current code as text. Nothing happens when the code box is empty,
    ''' because there is no position to move from.
    ''' </summary>
    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click

        If codigoTextBox.Text <> "" Then
            Dim antes As CadastroAutonomo
            Me.Cursor = Cursors.WaitCursor
            antes = New CadastroAutonomoBusiness().GetPrevious(codigoTextBox.Text)
            Carregar(antes)
            Me.Cursor = Cursors.Default
        End If


    End Sub

    ''' <summary>
    ''' GetNext receives the current code as text and does nothing when no record is shown.
    ''' </summary>
    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click

        If codigoTextBox.Text <> "" Then
            Dim depois As CadastroAutonomo
            Me.Cursor = Cursors.WaitCursor
            depois = New CadastroAutonomoBusiness().GetNext(codigoTextBox.Text)
            Carregar(depois)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Loads the last record. Delete and cancel-from-new use the same GetLast call.
    ''' </summary>
    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click

        Dim leitura As CadastroAutonomo
        Me.Cursor = Cursors.WaitCursor
        leitura = New CadastroAutonomoBusiness().GetLast
        Carregar(leitura)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The registration number can be typed only once a registration type is chosen. Clearing the
    ''' type disables the box, but its text stays and AlimentaObjeto still copies it.
    ''' </summary>
    Private Sub tipoInscricaoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoInscricaoComboBox.SelectedIndexChanged

        If tipoInscricaoComboBox.Text = "" Then
            numeroInscricaoTextBox.Enabled = False
        Else
            numeroInscricaoTextBox.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Every KeyPress filter follows this pattern: the character's code goes to SoNumeros, and a
    ''' returned 0 means reject. Setting Handled stops the character from reaching the box. Pasted
    ''' text does not go through KeyPress, so it bypasses this filter.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub digitoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles digitoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The date boxes use the same digit filter as the other numeric boxes.
    ''' </summary>
    Private Sub dataNascimentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataNascimentoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub CPFTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CPFTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoNaturalidadeTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoNaturalidadeTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoPaisTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoPaisTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub anoChegadaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles anoChegadaTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoCidadeEnderecoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoCidadeEnderecoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub CEPTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CEPTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub CEPComplementoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CEPComplementoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub DDDTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DDDTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub telefoneTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles telefoneTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub numeroCarteiraTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroCarteiraTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub serieTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles serieTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub numeroInscricaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroInscricaoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoSecaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secaoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoSecretariaTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles secretariaTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoLocalTrabalhoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles localTrabalhoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' ISS uses SoDecimal and passes the text box as sender, so the helper can see the box itself
    ''' as well as the key.
    ''' </summary>
    Private Sub ISSTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ISSTextBox.KeyPress

        Dim keyISS As Short = CShort(Asc(e.KeyChar))
        keyISS = SoDecimal(keyISS, sender)
        If keyISS = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoFuncaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoCBOTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CBOTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub dataContratacaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataContratacaoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub dataDesligamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataDesligamentoTextBox.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        KeyAscii = SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs on every text change, including changes made by AlimentaCidadeIBGE and Carregar, and
    ''' queries CidadesIBGEBusiness each time. A partial or unknown code clears the city and state,
    ''' so the boxes fill only once the full code matches.
    ''' </summary>
    Private Sub codigoNaturalidadeTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoNaturalidadeTextBox.TextChanged
        If codigoNaturalidadeTextBox.Text = "" Then
            descricaoNaturalidadeTextBox.Text = ""
            ufNaturalidadeTextBox.Text = ""
        Else
            Dim VCidade As CidadesIBGE = New CidadesIBGEBusiness().GetCodigo(codigoNaturalidadeTextBox.Text)
            If (VCidade IsNot Nothing) Then
                descricaoNaturalidadeTextBox.Text = VCidade.Cidade
                ufNaturalidadeTextBox.Text = VCidade.Estado
            Else
                descricaoNaturalidadeTextBox.Clear()
                ufNaturalidadeTextBox.Clear()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Finds the IBGE code of the birthplace by its name; writing the code lets
    ''' codigoNaturalidadeTextBox_TextChanged fill the city and state back from it. An unknown
    ''' name leaves the boxes as they are.
    ''' </summary>
    Private Sub AlimentaCidadeIBGE(ByVal cidade As String)
        ' Trim makes a blank or spaces-only name skip the lookup.
        If Trim(cidade) = "" Then Exit Sub
        Dim VCidade As CidadesIBGE = New CidadesIBGEBusiness().GetNome(cidade)
        If VCidade IsNot Nothing Then codigoNaturalidadeTextBox.Text = VCidade.Codigo
    End Sub

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        'Trava os botões localizado na ToolStrip e os painéis (frames).
        Utils.Trava(botoesToolStrip, botoes, principalFrame, principalFrame1)
    End Sub

End Class

' Builds the staffing-assignment record for this form and drives its editing cycle. AlimentaObjeto
' turns the form's text boxes, combo boxes and check boxes into a LotacaoHistorico, and the button
' handlers work around that record. Typing a chapa in codigoTextBox reloads the person and the
' grid. continuarButton then checks the key fields and asks LotacaoHistoricoBusiness how many
' matching records exist. It opens either the lotação panel or the histórico panel, depending on
' tipoCadastroComboBox. Search dialogs copy their chosen codigo back into the form, and the date
' boxes share one slash-inserting key filter and one lost-focus check.
Imports Business

Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current form state into a new LotacaoHistorico without validating anything itself.
    ''' CInt and CDate on the chapa and on the exercise and lotação dates throw if those boxes are
    ''' empty or malformed; those are the fields continuarButton_Click checks. Optional combos store
    ''' Nothing when their text is blank.
    ''' </summary>
    Public Function AlimentaObjeto() As LotacaoHistorico
        Dim Obj As New LotacaoHistorico

        Obj.Chapa = CInt(codigoTextBox.Text)
        Obj.DTINCLUSAO = Today
        Obj.Funcao = funcaoTextBox.Text
        ' The record type is stored one-based: the first item (index 0, which
        ' continuarButton_Click treats as a lotação) becomes 1, and the second becomes 2.
        Obj.TPREGISTRO = tipoCadastroComboBox.SelectedIndex + 1

        Obj.DataExercicio = CDate(dataExercicioTextBox.Text)
        Obj.DataLotacao = CDate(dataLotacaoTextBox.Text)

        ' The history date is optional: text that IsDate rejects, including an empty box, leaves
        ' DataHistorico as Nothing instead of raising.
        If IsDate(dataHistoricoTextBox.Text) Then
            Obj.DataHistorico = CDate(dataHistoricoTextBox.Text)
        Else
            Obj.DataHistorico = Nothing
        End If

        ' Unlike TPREGISTRO and Situacao, these combos store the zero-based SelectedIndex
        ' directly, so the saved code depends on each combo's item order and the first item is
        ' saved as 0.
        If funcaoGovernoComboBox.Text <> "" Then
            Obj.FuncaoGoverno = funcaoGovernoComboBox.SelectedIndex
        Else
            Obj.FuncaoGoverno = Nothing
        End If

        If formaProvimentoComboBox.Text <> "" Then
            Obj.FormaProvimento = formaProvimentoComboBox.SelectedIndex
        Else
            Obj.FormaProvimento = Nothing
        End If

        If exercicioAtividadeComboBox.Text <> "" Then
            Obj.ExercicioAtividade = exercicioAtividadeComboBox.SelectedIndex
        Else
            Obj.ExercicioAtividade = Nothing
        End If

        If cargoRemuneradoComboBox.Text <> "" Then
            Obj.CargoRemunerado = cargoRemuneradoComboBox.SelectedIndex
        Else
            Obj.CargoRemunerado = Nothing
        End If

        Obj.UnidadeLotacao = unidadeLotacaoTextBox.Text

        ' The situation list has no blank first item: "01 - Ativo" is stored as 1, as Ler reads it.
        If situacaoComboBox.Text <> "" Then
            Obj.Situacao = situacaoComboBox.SelectedIndex + 1
        Else
            Obj.Situacao = Nothing
        End If

        If tipoAposentadoriaComboBox.Text <> "" Then
            Obj.TipoAposentadoria = tipoAposentadoriaComboBox.SelectedIndex
        Else
            Obj.TipoAposentadoria = Nothing
        End If

        Obj.CodEnt = codigoEntidadeTextBox.Text
        Obj.CodMun = codigoMunicipioTextBox.Text
        Obj.MunCedido = codigoMunTextBox.Text
        Obj.EntCedido = codigoEntTextBox.Text

        ' DataAudesp is always cleared here; excluirButton_Click reads it back from the database
        ' and refuses deletion once it holds a date.
        Obj.DataAudesp = Nothing

        ' CheckState values are stored as their numbers: 0 unchecked, 1 checked, 2 indeterminate.
        Obj.FuncaoAtual = cargoFuncaoPrincipalCheckBox.CheckState
        Obj.FuncaoComissaoAtual = funcaoComissaoAtualCheckBox.CheckState
        Obj.FuncaoConfiancaAtual = FuncaoConfiancaAtualCheckBox.CheckState
        Obj.FaixaSalarial = faixaSalarialTextBox.Text
        ' Salario receives the box text as formatted by valorTextBox_Validating, not a parsed
        ' number.
        Obj.Salario = valorTextBox.Text
        Obj.FUNCAOReadaptadaAtual = funcaoReadaptadaCheckBox.CheckState

        Obj.cnpjCess = CNPJEntidadeTextBox.Text
        Obj.respRemun = CUInt(remunInfoEntidadeCheckBox.CheckState)
        Obj.matricCed = matriculaEntidadeTextBox.Text

        If IsDate(admissaoEntidadeTextBox.Text) Then
            Obj.dtAdmCed = CDate(admissaoEntidadeTextBox.Text)
        Else
            Obj.dtAdmCed = Nothing
        End If

        Obj.indRemunCargo = optouSalarioEfetivoCheckBox.CheckState
        ' These come from form-level values rather than from the date text boxes, and are passed
        ' on as strings.
        Obj.DtExercicioAnt = CStr(DtExercicioAnt)
        Obj.DtLotacaoAnt = CStr(DtLotacaoAnt)
        ' ID is set only when a record has been loaded into LBLID; a new record keeps the object's
        ' default ID.
        If LBLID.Text <> "" Then Obj.ID = LBLID.Text

        Return Obj
    End Function

    ''' <summary>
    ''' Deletes the record shown in LBLID only after re-reading its DataAudesp from LOTACAOAGP; a
    ''' record whose XML has already been generated cannot be removed. After Delete, the
    ''' current-function flags are adjusted, the form is cleared and the grid is reloaded, in that
    ''' order.
    ''' </summary>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        Dim Bus As New LotacaoHistoricoBusiness
        Dim Obj As LotacaoHistorico
        Dim sql As String
        Dim retorno As Boolean

        If LBLID.Text = "" Then
            MsgBox("Selecione um registro para excluir.", MsgBoxStyle.Information)
            Exit Sub
        End If

        sql = "Select DataAudesp from LOTACAOAGP where ID = " & CInt(LBLID.Text)

        Obj = Bus.GetLotacaoHistorico(sql)
        ' This check comes before the confirmation prompt, so the user is never asked to confirm a
        ' deletion that will be refused.
        If IsDate(Obj.DataAudesp) Then MsgBox("XML do registro já foi gerado. Não é possível excluir.", MsgBoxStyle.Information) : Exit Sub

        If MsgBox("Tem certeza que deseja excluir?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        retorno = Bus.Delete(LBLID.Text)

        AtualizaFuncaoAtual_Exclusao()
        limpar()
        CarregaConsulta()
    End Sub

    ''' <summary>
    ''' In edit mode, cancelling restores the saved record instead of only clearing. The ID is taken
    ''' from LBLID before limpar, and Ler(ID) reloads the values. The key fields are re-enabled so
    ''' continuarButton can be used again. Any other mode just clears, and both paths reset Condicao
    ''' and the buttons to the start state.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        If operacao = EnumHelper.OperacaoNet.Alteracao Then
            ID = LBLID.Text
            limpar()
            Ler(ID)
            FraLotacao1.Enabled = False
            tipoCadastroComboBox.Enabled = True
            funcaoTextBox.Enabled = True
            dataExercicioTextBox.Enabled = True
            dataLotacaoTextBox.Enabled = True
            continuarButton.Enabled = True
        Else
            limpar()
        End If
        Condicao = ""
        MostraBotao()
        Trava(EnumHelper.Botoes.Inicio)
    End Sub

    Private Sub gerarXMLButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gerarXMLButton.Click
        ' Starts an external generator program with year, month, movement and firm from [Shared]
        ' as space-separated arguments. Shell returns without waiting for it to finish.
        Shell("C:\SyveLio\GeraXML\GeraXML.exe " & [Shared].Ano & " " & [Shared].Mes & " " & [Shared].Movimento & " " & [Shared].Firma, vbNormalFocus)
    End Sub

    ''' <summary>
    ''' The dialog's codigo is copied into codigoTextBox whatever the DialogResult. That assignment
    ''' fires TxtChapa_TextChanged, which loads the name and the grid.
    ''' </summary>
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim f = New PesquisaLotacaoForm
        Dim retorno As DialogResult

        retorno = f.ShowDialog
        codigoTextBox.Text = f.codigo
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Validates the header in a fixed order and stops at the first failure, showing a message and
    ''' focusing the offending box. Emptiness is tested before IsDate so each case gets its own
    ''' message. It then enforces the lotação/histórico rule: a new lotação must not duplicate an
    ''' existing chapa, function, exercise date and lotação date. A histórico requires that such a
    ''' lotação already exists.
    ''' </summary>
    Private Sub continuarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles continuarButton.Click
        Dim FuncBus As FuncaoBusiness
        Dim Args As Object


        ' Name and CPF must be present as well as the chapa. On failure the chapa is cleared, and
        ' through TxtChapa_TextChanged this also clears the name, CPF, admission date and grid.
        If codigoTextBox.Text = "" Or nomeTextBox.Text = "" Or cpfTextBox.Text = "" Then
            MsgBox("Campo chapa inválido.", MsgBoxStyle.Information)
            codigoTextBox.Text = ""
            Exit Sub
        End If

        If funcaoTextBox.Text = "" Or funcaoCargoDescricaoTextBox.Text = "" Then
            MsgBox("Campo Função/Cargo inválido.", MsgBoxStyle.Information)
            funcaoTextBox.Focus()
            Exit Sub
        End If

        If dataExercicioTextBox.Text = "" Then
            MsgBox("Data exercício é obrigatório.", MsgBoxStyle.Information)
            dataExercicioTextBox.Focus()
            Exit Sub
        End If

        If dataLotacaoTextBox.Text = "" Then
            MsgBox("Data lotação é obrigatório.", MsgBoxStyle.Information)
            dataLotacaoTextBox.Focus()
            Exit Sub
        End If

        If Not IsDate(dataExercicioTextBox.Text) Then
            MsgBox("Data exercício inválida.", MsgBoxStyle.Information)
            dataExercicioTextBox.Focus()
            Exit Sub
        End If

        If Not IsDate(dataLotacaoTextBox.Text) Then
            MsgBox("Data lotação inválida.", MsgBoxStyle.Information)
            dataLotacaoTextBox.Focus()
            Exit Sub
        End If

        If tipoCadastroComboBox.Text = "" Then
            MsgBox("É necessário selecionar um tipo de registro", MsgBoxStyle.Information)
            tipoCadastroComboBox.Focus()
            Exit Sub
        End If

        ' quando a lotação for incluida, tem que ter no mínimo uma lotação 
        ' cadastrada, caso contrário a de historico não pode ser lançada

        If tipoCadastroComboBox.SelectedIndex = 0 Then
            Dim Lotacaobus = New LotacaoHistoricoBusiness
            ' Counts existing records with the same four keys; the dates are already known to
            ' parse here. Any count above zero blocks a new lotação.
            Dim QtdLotacao = Lotacaobus.ContarLotacaoHistorico(CInt(codigoTextBox.Text), CInt(funcaoTextBox.Text), CDate(dataExercicioTextBox.Text), CDate(dataLotacaoTextBox.Text))

            If QtdLotacao > 0 Then
                MsgBox("Já existe lotação cadastrada com essa Chapa, Função/Cargo, Data de Exercício e Data de " & _
                       "Lotação.", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            Dim Lotacaobus = New LotacaoHistoricoBusiness
            Dim QtdLotacao = Lotacaobus.ContarLotacaoHistorico(CInt(codigoTextBox.Text), CInt(funcaoTextBox.Text), CDate(dataExercicioTextBox.Text), CDate(dataLotacaoTextBox.Text))

            ' For a histórico the same count must be at least one.
            If QtdLotacao = 0 Then
                MsgBox("Não foi encontrada lotação cadastrada com essa Chapa, Função/Cargo, Data de" & _
                       " Exercício e Data de Lotação! A digitação da lotação deve ser efetuada antes do histórico.", _
                       MsgBoxStyle.Information)
                Exit Sub
            End If
        End If


        ' data de admissao e data de exercício precisam ser iguais
        ' caso elas seja diferentes, doverá ser digitada uma transferência

        If dataAdmissaoTextBox.Text <> dataExercicioTextBox.Text Then
            ' The comparison is on the raw text, so the same day written differently still counts
            ' as different. Answering No returns focus to the exercise date.
            Dim resp As Short
            resp = MsgBox("Data de exercício diferente da data de admissão. " & _
                          "Confirma essa informação?", MsgBoxStyle.YesNo)
            If resp = vbNo Then
                dataExercicioTextBox.Focus()
                Exit Sub
            End If
        End If

        GeraAudesp = Nothing ' 0 = de pois do gera audesp 1 = depois que o GeraAudesp foi rodado
        FuncBus = New FuncaoBusiness
        ' Reads the function's AFPAI06 row for the current company, firm, year and month. Args is
        ' late-bound, so GeraAudesp, exercicioatividade and Provimento are resolved by name at run
        ' time, and the code treats Nothing as no row.
        Args = FuncBus.VerificaLotacaoHistorico("Select GeraAudesp, exercicioatividade, Provimento from AFPAI06 where codemp = " & _
                                                [Shared].Empresa & " and codfirma = " & [Shared].Firma & " and ano = " & _
                                                [Shared].Ano & " and mes = " & [Shared].Mes & " and CodFun = " & _
                                                CInt(funcaoTextBox.Text))

        If Args Is Nothing = False Then
            ' A Nothing GeraAudesp value defaults to 0.
            GeraAudesp = IIf(IsNothing(Args.GeraAudesp) = False, Args.GeraAudesp, 0)
        End If


        ' Both branches enable FraCadastro, disable FraLotacao1 and show FraLotado. They differ
        ' only in which panel is visible, what is prefilled and where focus lands.
        If tipoCadastroComboBox.SelectedIndex = 0 Then
            FraLotacao.Visible = True
            FraCadastro.Enabled = True
            FraHistorico.Visible = False
            ' UndLot is a form-level value, upper-cased into the unit box.
            unidadeLotacaoTextBox.Text = UCase(UndLot)
            FraLotacao1.Enabled = False
            FraLotado.Visible = True

            If Args Is Nothing Then
                exercicioAtividadeComboBox.SelectedIndex = -1
            Else
                ' exercicioatividade is used directly as the combo index; a Nothing value leaves
                ' the combo unselected at -1.
                exercicioAtividadeComboBox.SelectedIndex = IIf(IsNothing(Args.exercicioatividade) = True, -1, Args.exercicioatividade)
            End If

            ' The reset comes first, so no row or a Provimento value outside 1 to 7 leaves the
            ' combo blank. Several codes share an index: 3 and 6 select 4, 2 and 4 select 1, and 5
            ' and 7 select 2.
            formaProvimentoComboBox.SelectedIndex = -1
            If Args Is Nothing = False Then
                If Args.Provimento = 1 Then formaProvimentoComboBox.SelectedIndex = 3       ' Aproveitamento = 1 sefip = 4
                If Args.Provimento = 2 Then formaProvimentoComboBox.SelectedIndex = 1       ' Designação =2 sefip = 2 
                If Args.Provimento = 3 Then formaProvimentoComboBox.SelectedIndex = 4       ' Efetivo = 3 sefip = 5 
                If Args.Provimento = 5 Then formaProvimentoComboBox.SelectedIndex = 2       ' Contrato= 5 sefip = 3
                If Args.Provimento = 6 Then formaProvimentoComboBox.SelectedIndex = 4       ' Eventual= 6 sefip = 5 
                If Args.Provimento = 4 Then formaProvimentoComboBox.SelectedIndex = 1       ' Nomeação= 4 sefip = 2
                If Args.Provimento = 7 Then formaProvimentoComboBox.SelectedIndex = 2       ' Outros= 7 sefip = 3
            End If

            funcaoGovernoComboBox.Focus()
        Else
            FraHistorico.Visible = True
            FraLotacao.Visible = False
            FraCadastro.Enabled = True
            FraLotacao1.Enabled = False
            FraLotado.Visible = True
            dataHistoricoTextBox.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Requires a valid chapa, then opens the function search filtered by that chapa. When a codigo
    ''' comes back, FuncaoBusiness.GetLotacao fills the function code and the exercise and lotação
    ''' dates from the chosen record. A Nothing codigo changes nothing.
    ''' </summary>
    Private Sub consultaFuncaoCargoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles consultaFuncaoCargoButton.Click
        Dim f As PesquisaFuncaoForm

        Dim retorno As DialogResult
        Dim Obj As Funcao
        Dim bus As FuncaoBusiness

        If codigoTextBox.Text = "" Or nomeTextBox.Text = "" Or cpfTextBox.Text = "" Then
            MsgBox("Chapa inválida.", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If

        f = New PesquisaFuncaoForm
        f.gbTela = "FrmLotacao"
        f.codigo = codigoTextBox.Text
        retorno = f.ShowDialog
        If f.codigo Is Nothing Then
        Else
            bus = New FuncaoBusiness
            Obj = bus.GetLotacao(f.codigo)

            If Obj Is Nothing = False Then
                funcaoTextBox.Text = Obj.Codigo
                dataExercicioTextBox.Text = Obj.DTEXERCICIO
                dataLotacaoTextBox.Text = Obj.DTLOTACAO
            End If
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as the function search: a chosen codigo is looked up with
    ''' GetFaixaSalarialValor, and both the band code and its value are copied. The value is not
    ''' reformatted by valorTextBox_Validating until that box itself loses focus.
    ''' </summary>
    Private Sub pesquisaFaixaSalarialButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisaFaixaSalarialButton.Click
        Dim f As New PesquisaFaixaSalarialForm

        Dim retorno As DialogResult
        Dim Obj As FaixaSalarial
        Dim bus As FaixaSalarialBusiness

        f.gbTela = "FrmLotacao"
        retorno = f.ShowDialog
        If f.codigo Is Nothing Then
        Else

            bus = New FaixaSalarialBusiness
            Obj = bus.GetFaixaSalarialValor(f.codigo)

            If Obj Is Nothing = False Then
                faixaSalarialTextBox.Text = Obj.Codigo
                valorTextBox.Text = Obj.Valor
            End If

        End If
        f.Dispose()
    End Sub

    Private Sub valorTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles valorTextBox.Validating
        Dim valor As String
        ' An empty or non-numeric value becomes 0 before formatting. Under pt-BR, 1500 becomes
        ' "1.500,00" and 0 becomes "0,00".
        If valorTextBox.Text = "" OrElse Not IsNumeric(valorTextBox.Text) Then valorTextBox.Text = 0
        ' FormatNumber uses the current culture's separators, and the formatted text replaces the
        ' box contents.
        valor = FormatNumber(valorTextBox.Text, 2)
        valorTextBox.Text = valor
    End Sub

    Private Sub TxtFaixaSalarial_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles faixaSalarialTextBox.KeyPress
    End Sub

    ''' <summary>
    ''' Enter on an empty band box opens the band search and copies its codigo, which may be
    ''' Nothing. Unlike pesquisaFaixaSalarialButton, this path does not fill the value box.
    ''' </summary>
    Private Sub TxtFaixaSalarial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles faixaSalarialTextBox.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If faixaSalarialTextBox.Text = "" Then

                Dim f As New PesquisaFaixaSalarialForm

                Dim retorno As DialogResult
                f.gbTela = "FrmLotacao"
                retorno = f.ShowDialog
                faixaSalarialTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

        End If
    End Sub

    ''' <summary>
    ''' Proposes the function's starting band, FXINI, when the band box is entered while empty. With
    ''' no function chosen it only zeroes the value, and an existing band is kept. Val is used on
    ''' the function code, so non-numeric text gives 0 instead of an exception.
    ''' </summary>
    Private Sub TxtFaixaSalarial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles faixaSalarialTextBox.GotFocus
        Dim Args As Object
        Dim FuncBus As FuncaoBusiness

        If funcaoTextBox.Text = "" Then
            valorTextBox.Text = 0
            Exit Sub
        End If

        If faixaSalarialTextBox.Text <> "" Then Exit Sub

        FuncBus = New FuncaoBusiness
        Args = FuncBus.VerificaLotacaoHistorico("SELECT FXINI FROM AFPAI06 " & _
                                                "WHERE CODEMP = " & [Shared].Empresa & _
                                                " AND CODFIRMA = " & [Shared].Firma & _
                                                " AND ANO = " & [Shared].Ano & _
                                                " AND MES = " & [Shared].Mes & _
                                                " AND CODFUN = " & Val(funcaoTextBox.Text))

        If Args Is Nothing = False AndAlso IsNothing(Args.FXINI) = False Then
            faixaSalarialTextBox.Text = Args.FXINI
        Else
            ' A missing row and a Nothing FXINI both lead here, and the band box stays empty.
            MsgBox("Função " & funcaoTextBox.Text & " - " & funcaoCargoDescricaoTextBox.Text & " sem faixa salarial inicial no cadastro.", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Key filter for dd/mm/yyyy entry: a 0 from Utils.SoNumeros marks a rejected key, which is
    ''' then cancelled. When the text is two or five characters long, an accepted key first gets a
    ''' slash appended, so eight digits typed in a row produce two slashes in the right places.
    ''' Backspace (8) adds no slash.
    ''' </summary>
    Private Sub TxtDtExercicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataExercicioTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
        If (Len(dataExercicioTextBox.Text) = 2 Or Len(dataExercicioTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataExercicioTextBox.Text = dataExercicioTextBox.Text & "/"
            dataExercicioTextBox.SelectionStart = Len(dataExercicioTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' On leaving the box, non-empty text must parse as a date, be exactly ten characters long and
    ''' have a year of at least 1753; otherwise focus is sent back. Or and OrElse group left to
    ''' right, so CDate runs only when both the IsDate and length tests have passed.
    ''' </summary>
    Private Sub TxtDtExercicio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataExercicioTextBox.LostFocus

        If dataExercicioTextBox.Text <> "" Then
            If Not IsDate(dataExercicioTextBox.Text) Or Not dataExercicioTextBox.TextLength = 10 OrElse Year(CDate(dataExercicioTextBox.Text)) < 1753 Then
                MsgBox("Data Inválida", MsgBoxStyle.Information)
                dataExercicioTextBox.Focus()
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same slash-inserting filter as the exercise-date box.
    ''' </summary>
    Private Sub TxtDtLotacao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataLotacaoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        If (Len(dataLotacaoTextBox.Text) = 2 Or Len(dataLotacaoTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            dataLotacaoTextBox.Text = dataLotacaoTextBox.Text & "/"
            dataLotacaoTextBox.SelectionStart = Len(dataLotacaoTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Same ten-character, parseable, year-1753 check as the exercise-date box.
    ''' </summary>
    Private Sub TxtDtLotacao_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataLotacaoTextBox.LostFocus
        If dataLotacaoTextBox.Text <> "" Then
            If Not IsDate(dataLotacaoTextBox.Text) Or Not dataLotacaoTextBox.TextLength = 10 OrElse Year(CDate(dataLotacaoTextBox.Text)) < 1753 Then
                MsgBox("Data Inválida", MsgBoxStyle.Information)
                dataLotacaoTextBox.Focus()
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same slash-inserting filter as the exercise-date box.
    ''' </summary>
    Private Sub TxtAdmissaoEntidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles admissaoEntidadeTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True

        If (Len(admissaoEntidadeTextBox.Text) = 2 Or Len(admissaoEntidadeTextBox.Text) = 5) And KeyAscii <> 8 And KeyAscii <> 0 Then
            admissaoEntidadeTextBox.Text = admissaoEntidadeTextBox.Text & "/"
            admissaoEntidadeTextBox.SelectionStart = Len(admissaoEntidadeTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Same ten-character, parseable, year-1753 check as the exercise-date box.
    ''' </summary>
    Private Sub TxtAdmissaoEntidade_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles admissaoEntidadeTextBox.LostFocus
        If admissaoEntidadeTextBox.Text <> "" Then
            If Not IsDate(admissaoEntidadeTextBox.Text) Or Not admissaoEntidadeTextBox.TextLength = 10 OrElse Year(CDate(admissaoEntidadeTextBox.Text)) < 1753 Then
                MsgBox("Data Inválida", MsgBoxStyle.Information)
                admissaoEntidadeTextBox.Focus()
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Keeps typed input numeric for the CInt conversions of the function code in
    ''' continuarButton_Click.
    ''' </summary>
    Private Sub TxtFuncao_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles funcaoTextBox.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter on an empty function box opens the function search with gbEvent set to "KeyDown". The
    ''' returned codigo goes straight into the box, without the date lookup that
    ''' consultaFuncaoCargoButton performs.
    ''' </summary>
    Private Sub TxtFuncao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles funcaoTextBox.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If funcaoTextBox.Text = "" Then

                Dim f As New PesquisaFuncaoForm

                Dim retorno As DialogResult
                f.gbTela = "FrmLotacao"
                f.gbEvent = "KeyDown"
                retorno = f.ShowDialog
                funcaoTextBox.Text = f.codigo
                f.Dispose()

            End If
        End If

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then

        End If
    End Sub

    ''' <summary>
    ''' Every change to the chapa text, including each keystroke and each assignment from a search
    ''' dialog, reloads the name and the grid. Clearing the box empties the person fields, calls
    ''' limpar and detaches the grid's data.
    ''' </summary>
    Private Sub TxtChapa_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles codigoTextBox.TextChanged
        If codigoTextBox.Text <> "" Then
            BuscaNome()
            CarregaConsulta()
        End If

        If codigoTextBox.Text = "" Then
            nomeTextBox.Text = ""
            cpfTextBox.Text = ""
            dataAdmissaoTextBox.Text = ""

            limpar()

            lotacaoGridControl.DataSource = Nothing
            lotacaoGridControl.Refresh()
        End If
    End Sub

End Class

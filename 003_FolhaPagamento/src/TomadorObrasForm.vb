Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' A single-record maintenance screen that browses by ID with the first/previous/next/last buttons.
''' It enters editing through Novo or Alterar, which set operacao, and leaves it through Salvar or
''' Cancelar, which both branch on that field and return the toolbar to Botoes.Inicio.
''' </summary>
Public Class TomadorObrasForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo by novoButton and to Alteracao by alterarButton. Salvar inserts only when it is
    ''' Novo and updates otherwise, and Cancelar reloads the newest record only when it is Novo and
    ''' otherwise reloads the shown code.
    ''' </summary>
    Dim operacao As OperacaoNet
    ' Número (CNPJ/CEI) gravado no registro da tela (a troca dele é conferida contra repetição).
    Dim numeroAtual As String

#End Region

#Region "Métodos"

    Private Sub TomadorObrasForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' "/" is floating-point division here, and the result is converted to Integer for Point,
        ' which centers the form on the primary screen's working area.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA (o CREATE falha sem dano quando a tabela existe vazia).
        Dim negocio As New TomadorObrasBusiness
        If Not negocio.VerificaTabelaTomadorObra() Then negocio.CreateTableTomadorObra()

        ' GetLast returning Nothing, as with an empty table, leaves the screen blank because
        ' Carregar ignores Nothing.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' A Nothing record changes nothing on screen, so callers that must not keep stale values
    ''' (excluir, cancelar) call Limpar first.
    ''' </summary>
    Private Sub Carregar(ByVal registro As TomadorObras)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            numeroAtual = registro.Numero
            ' Os combos guardam o número que abre o item; Tipo, Controle de Ponto e Aprendiz começam em 0.
            tipoComboBox.SelectedIndex = Indice(tipoComboBox, registro.Tipo, 0)
            numeroTextBox.Text = registro.Numero
            nomeTomadorTextBox.Text = registro.NomeTomador
            codigoGPSTextBox.Text = registro.CodigoGPS
            cnaeTextBox.Text = registro.CNAEPrep
            ' An empty RAT or FAP stays blank. Any other stored text goes through CDbl with the
            ' current culture before being shown.
            ratTextBox.Text = If(registro.RAT = "", "", CDbl(registro.RAT))
            fapTextBox.Text = If(registro.FAP = "", "", CDbl(registro.FAP))
            ' CAEPF and Tipo de Contratação are saved as SelectedIndex + 1 in AlimentaObjeto,
            ' hence primeiro = 1 here. For example, a stored "2" selects item 1.
            caepfComboBox.SelectedIndex = Indice(caepfComboBox, registro.CAEPF, 1)
            controlePontoComboBox.SelectedIndex = Indice(controlePontoComboBox, registro.ControlePonto, 0)
            ' O BIT pode chegar como "True"/"False".
            contrataAprendizComboBox.SelectedIndex = Indice(contrataAprendizComboBox, If(registro.ContrataAprendiz = "True", "1", If(registro.ContrataAprendiz = "False", "0", registro.ContrataAprendiz)), 0)
            tipoContratacaoComboBox.SelectedIndex = Indice(tipoContratacaoComboBox, registro.TipoContratacao, 1)
            numeroProcessoTextBox.Text = registro.NProcesso
            responsavelTextBox.Text = registro.Responsavel
            cpfTextBox.Text = registro.CPF
            ' DataEmissao is nullable. Without a value the box is left empty rather than showing a
            ' default date.
            dataEmissaoTextBox.Text = If(registro.DataEmissao.HasValue, registro.DataEmissao.Value.ToString("dd/MM/yyyy"), "")
            numeroProfTextBox.Text = registro.NumeroProf
            tipoProfTextBox.Text = registro.TipoProf
            ufProfTextBox.Text = registro.UfProf
            enderecoTextBox.Text = registro.Endereco
            numeroCasaTextBox.Text = registro.NumeroCasa
            complementoTextBox.Text = registro.Complemento
            bairroTextBox.Text = registro.Bairro
            codigoMunicipioTextBox.Text = registro.CodMun
            cepTextBox.Text = registro.CEP
            emailTextBox.Text = registro.email
            dddCelularTextBox.Text = registro.dddCeluar
            celularTextBox.Text = registro.Celular
            dddTelefoneTextBox.Text = registro.dddTelefone
            telefoneTextBox.Text = registro.Telefone
        End If
    End Sub

    ' Posição do item cujo número gravado é valor, sendo primeiro o número do item 0.
    Private Function Indice(ByVal combo As System.Windows.Forms.ComboBox, ByVal valor As String, ByVal primeiro As Integer) As Integer
        ' Empty, Nothing or non-numeric text gives -1, which leaves the combo blank. For example,
        ' valor "3" with primeiro 1 gives posição 2, and that is accepted only if the combo has at
        ' least 3 items, otherwise -1.
        If Trim(valor & "") = "" OrElse Not IsNumeric(valor) Then Return -1
        Dim posicao As Integer = CInt(valor) - primeiro
        Return If(posicao >= 0 And posicao < combo.Items.Count, posicao, -1)
    End Function

    ' Campo vazio vai ao banco como NULL (várias colunas são numéricas).
    Private Function Nulo(ByVal texto As String) As String
        Return If(Trim(texto) = "", Nothing, texto)
    End Function

    ''' <summary>
    ''' The typed text is read by CDec with the current culture and written back with the invariant
    ''' culture. For example, "2,5" under a comma-decimal culture becomes "2.5". Blank text becomes
    ''' Nothing. salvarButton checks IsNumeric before this runs.
    ''' </summary>
    Private Function Valor(ByVal texto As String) As String
        Return If(Trim(texto) = "", Nothing, CDec(texto).ToString(Globalization.CultureInfo.InvariantCulture))
    End Function

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    ''' <summary>
    ''' Clearing numeroAtual makes salvarButton check every number entered afterwards for
    ''' repetition, since none can equal "".
    ''' </summary>
    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
        numeroAtual = ""
    End Sub

    ''' <summary>
    ''' Reverse of Carregar: each combo is written back with the same offset Carregar reads it with.
    ''' Optional texts go through Nulo. ID comes from Val of the code box, so a blank box gives 0.
    ''' </summary>
    Private Function AlimentaObjeto() As TomadorObras
        Dim registro As New TomadorObras
        registro.ID = Val(codigoTextBox.Text)
        ' Tipo is the raw SelectedIndex. Index 0 is the type that salvarButton validates as a
        ' CNPJ.
        registro.Tipo = tipoComboBox.SelectedIndex
        registro.Numero = numeroTextBox.Text
        registro.NomeTomador = nomeTomadorTextBox.Text
        registro.CodigoGPS = Nulo(codigoGPSTextBox.Text)
        registro.CNAEPrep = Nulo(cnaeTextBox.Text)
        registro.RAT = Valor(ratTextBox.Text)
        registro.FAP = Valor(fapTextBox.Text)
        ' -1 means nothing selected and is sent as Nothing. Otherwise the value is the index + 1,
        ' matching primeiro = 1 in Carregar.
        registro.CAEPF = If(caepfComboBox.SelectedIndex = -1, Nothing, caepfComboBox.SelectedIndex + 1)
        registro.ControlePonto = If(controlePontoComboBox.SelectedIndex = -1, Nothing, controlePontoComboBox.SelectedIndex)
        registro.ContrataAprendiz = If(contrataAprendizComboBox.SelectedIndex = -1, Nothing, contrataAprendizComboBox.SelectedIndex)
        registro.TipoContratacao = If(tipoContratacaoComboBox.SelectedIndex = -1, Nothing, tipoContratacaoComboBox.SelectedIndex + 1)
        registro.NProcesso = Nulo(numeroProcessoTextBox.Text)
        registro.Responsavel = Nulo(responsavelTextBox.Text)
        registro.CPF = Nulo(cpfTextBox.Text)
        ' A blank or unparsable date leaves DataEmissao unset, which stores no date.
        If IsDate(dataEmissaoTextBox.Text) Then registro.DataEmissao = CDate(dataEmissaoTextBox.Text)
        registro.NumeroProf = Nulo(numeroProfTextBox.Text)
        registro.TipoProf = Nulo(tipoProfTextBox.Text)
        registro.UfProf = Nulo(ufProfTextBox.Text)
        registro.Endereco = Nulo(enderecoTextBox.Text)
        registro.NumeroCasa = Nulo(numeroCasaTextBox.Text)
        registro.Complemento = Nulo(complementoTextBox.Text)
        registro.Bairro = Nulo(bairroTextBox.Text)
        registro.CodMun = Nulo(codigoMunicipioTextBox.Text)
        registro.CEP = Nulo(cepTextBox.Text)
        registro.email = Nulo(emailTextBox.Text)
        registro.dddCeluar = Nulo(dddCelularTextBox.Text)
        registro.Celular = Nulo(celularTextBox.Text)
        registro.dddTelefone = Nulo(dddTelefoneTextBox.Text)
        registro.Telefone = Nulo(telefoneTextBox.Text)
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New TomadorObrasBusiness).GeraCodigo, 0) + 1
        tipoComboBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty code box means no record is loaded, so there is nothing to edit.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            tipoComboBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing a message and focusing that
    ''' field. Nothing is written unless every check passes.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo obrigatorio em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
        ElseIf numeroTextBox.Text = "" Then
            MsgBox("Campo Número obrigatorio em branco!", MsgBoxStyle.Information)
            numeroTextBox.Focus()
        ElseIf tipoComboBox.SelectedIndex = 0 AndAlso Not Utils.ValidaCNPJ(numeroTextBox.Text) Then
            MsgBox("Campo CNPJ inválido!", MsgBoxStyle.Information)
            numeroTextBox.Focus()
        ElseIf numeroTextBox.Text <> numeroAtual AndAlso (New TomadorObrasBusiness).VerificaCodigo(numeroTextBox.Text) > 0 Then
            MsgBox("CNPJ/CEI Já existente!", MsgBoxStyle.Information)
            numeroTextBox.Focus()
        ElseIf nomeTomadorTextBox.Text = "" Then
            MsgBox("Campo Nome do Tomador obrigatorio em branco!", MsgBoxStyle.Information)
            nomeTomadorTextBox.Focus()
        ElseIf cpfTextBox.Text <> "" AndAlso Not Utils.ValidaCPF(cpfTextBox.Text) Then
            MsgBox("Campo CPF inválido!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
        ElseIf dataEmissaoTextBox.Text <> "" AndAlso Not IsDate(dataEmissaoTextBox.Text) Then
            MsgBox("Campo Data Emissão inválido!", MsgBoxStyle.Information)
            dataEmissaoTextBox.Focus()
        ElseIf (ratTextBox.Text <> "" AndAlso Not IsNumeric(ratTextBox.Text)) OrElse (fapTextBox.Text <> "" AndAlso Not IsNumeric(fapTextBox.Text)) Then
            MsgBox("Campo RAT/FAP inválido!", MsgBoxStyle.Information)
            ratTextBox.Focus()
        Else
            ' Built only after validation, so Valor's CDec and the date conversion receive text
            ' that already passed IsNumeric and IsDate.
            Dim registro As TomadorObras = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New TomadorObrasBusiness).Insert(registro)
            Else
                resultado = (New TomadorObrasBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                Carregar(If(operacao = OperacaoNet.Novo, (New TomadorObrasBusiness).GetLast, (New TomadorObrasBusiness).GetTomadorObras(registro.ID)))
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        ElseIf (New TomadorObraMovimentoBusiness).VerificaCodigo(codigoTextBox.Text) > 0 Then
            ' O movimento mostra o nome do tomador: um tomador com movimento fica.
            MsgBox("Tomador possui movimento, exclusão não permitida!", MsgBoxStyle.Information)
        Else
            ' Answering No leaves the record and the screen untouched.
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            If Not (New TomadorObrasBusiness).Delete(New TomadorObras With {.ID = Val(codigoTextBox.Text)}) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                ' Cleared before loading because GetLast returns Nothing once the last record is
                ' gone, and the screen must then be blank rather than show the deleted record.
                Limpar()
                Carregar((New TomadorObrasBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As TomadorObras
        ' Cancelling a new record discards it and shows the newest stored one. Cancelling an
        ' alteration rereads the shown code, dropping unsaved edits.
        If operacao = OperacaoNet.Novo Then
            registro = (New TomadorObrasBusiness).GetLast
        Else
            registro = (New TomadorObrasBusiness).GetTomadorObras(Val(codigoTextBox.Text))
        End If
        ' Cleared first so that a Nothing result leaves an empty screen instead of the abandoned
        ' input.
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New TomadorObrasBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Navigation is relative to the shown code. At either end the lookup gives Nothing and the
        ' current record stays on screen.
        If codigoTextBox.Text <> "" Then Carregar((New TomadorObrasBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        ' As with anteriorButton, a Nothing result from GetNext keeps the shown record, and an
        ' empty code box does nothing.
        If codigoTextBox.Text <> "" Then Carregar((New TomadorObrasBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New TomadorObrasBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_TomadorObras.mrt")
        ' The report's own database definitions are removed, so its data comes only from the two
        ' sources registered below under the names "Firma" and "TomadorObras".
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("TomadorObras", (New TomadorObrasBusiness).ListRelatorio)
        ' Compile must follow the variable and data registration so the compiled report uses them.
        report.Compile()
        report.Show()
    End Sub

    Private Sub codigoGPSTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoGPSTextBox.TextChanged
        ' Runs on every keystroke and whenever Carregar sets the code. The & "" turns a Nothing
        ' name into "", so an unknown code shows a blank description.
        codigoGPSDescricaoTextBox.Text = If(codigoGPSTextBox.Text = "", "", (New PagamentoGPSBusiness).GetNome(codigoGPSTextBox.Text) & "")
    End Sub

    Private Sub cnaeTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnaeTextBox.TextChanged
        cnaeDescricaoTextBox.Text = If(cnaeTextBox.Text = "", "", (New CNAEBusiness).GetNome(cnaeTextBox.Text) & "")
    End Sub

    Private Sub codigoMunicipioTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoMunicipioTextBox.TextChanged
        ' A blank code skips the lookup. A code with no match also yields Nothing and blanks the
        ' município box.
        Dim cidade As CidadesIBGE = If(codigoMunicipioTextBox.Text = "", Nothing, (New CidadesIBGEBusiness).GetCodigo(codigoMunicipioTextBox.Text))
        municipioTextBox.Text = If(cidade Is Nothing, "", cidade.Cidade & " - " & cidade.Estado)
    End Sub

    Private Sub cnaeTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cnaeTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso cnaeTextBox.Text = "" Then
            Dim pesquisaForm As New PesquisaCNAEForm
            pesquisaForm.ShowDialog()
            ' The chosen code is read before Dispose. The & "" turns no choice into an empty
            ' string.
            cnaeTextBox.Text = pesquisaForm.codigo & ""
            pesquisaForm.Dispose()
        End If
        ' Enter always moves on to RAT, whether or not the search ran. This box is not in
        ' campos_KeyDown, so this handler alone drives it.
        If e.KeyCode = Keys.Enter Then ratTextBox.Focus()
    End Sub

    Private Sub codigoMunicipioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoMunicipioTextBox.KeyDown
        If e.KeyCode = Keys.Enter AndAlso codigoMunicipioTextBox.Text = "" Then
            Dim pesquisaForm As New PesquisaCidadesIBGEForm
            pesquisaForm.ShowDialog()
            codigoMunicipioTextBox.Text = pesquisaForm.Codigo & ""
            pesquisaForm.Dispose()
        End If
        ' Likewise, Enter from the município code always goes to CEP, and this box is absent from
        ' campos_KeyDown.
        If e.KeyCode = Keys.Enter Then cepTextBox.Focus()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroTextBox.KeyPress, codigoGPSTextBox.KeyPress, cpfTextBox.KeyPress, codigoMunicipioTextBox.KeyPress, cepTextBox.KeyPress, dddCelularTextBox.KeyPress, celularTextBox.KeyPress, dddTelefoneTextBox.KeyPress, telefoneTextBox.KeyPress
        ' A zero result from SoNumeros rejects the key, and e.Handled keeps the character out of
        ' the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub decimais_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ratTextBox.KeyPress, fapTextBox.KeyPress
        ' The same zero-means-reject rule, with the box itself passed to SoDecimal.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub dataEmissaoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataEmissaoTextBox.KeyPress
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(dataEmissaoTextBox.Text) = 2) Or (Len(dataEmissaoTextBox.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            dataEmissaoTextBox.Text = dataEmissaoTextBox.Text & "/"
            dataEmissaoTextBox.SelectionStart = Len(dataEmissaoTextBox.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoComboBox.KeyDown, numeroTextBox.KeyDown, nomeTomadorTextBox.KeyDown, codigoGPSTextBox.KeyDown, ratTextBox.KeyDown, fapTextBox.KeyDown, caepfComboBox.KeyDown, controlePontoComboBox.KeyDown, contrataAprendizComboBox.KeyDown, tipoContratacaoComboBox.KeyDown, numeroProcessoTextBox.KeyDown, responsavelTextBox.KeyDown, cpfTextBox.KeyDown, dataEmissaoTextBox.KeyDown, numeroProfTextBox.KeyDown, tipoProfTextBox.KeyDown, ufProfTextBox.KeyDown, enderecoTextBox.KeyDown, numeroCasaTextBox.KeyDown, complementoTextBox.KeyDown, bairroTextBox.KeyDown, cepTextBox.KeyDown, emailTextBox.KeyDown, dddCelularTextBox.KeyDown, celularTextBox.KeyDown, dddTelefoneTextBox.KeyDown
        ' Enter moves to the next control in tab order. The CNAE, município and telefone boxes
        ' have their own Enter handlers instead.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub telefoneTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles telefoneTextBox.KeyDown
        ' Enter on the last field sends focus to the Salvar button instead of wrapping back to the
        ' first field.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub TomadorObrasForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus set in Load once the form is visible, leaving the Novo button
        ' selected.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is typed Object and carries a Boolean. Once this
    ''' form has been shown, it counts itself among the open instances.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of TomadorObrasForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class ConcursoForm

#Region "Atributos"
    ''' <summary>
    ''' Set by novoButton or alterarButton and read by salvarButton and cancelarButton to choose
    ''' insert or update and which record to reload; until one of those buttons runs, it holds the
    ''' enum's zero value.
    ''' </summary>
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    Private Sub ConcursoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Older tables lack the columns of the acts and of the extension; AlteraTableConcurso adds them.
        If (New ConcursoBusiness).VerificaTabelaConcurso Then Call (New ConcursoBusiness).AlteraTableConcurso()

        ' Starts on the last contest; if GetLast gives Nothing, Carregar blanks the fields
        ' instead.
        Carregar((New ConcursoBusiness).GetLast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>An empty box is no date; Date.MinValue (an unset Date) shows as empty.</summary>
    Private Function LeData(ByVal texto As String) As Date?
        ' IsDate accepts any text the current culture reads as a date; anything else, including an
        ' empty or half-typed box, gives Nothing.
        If IsDate(texto) Then Return CDate(texto)
        Return Nothing
    End Function

    Private Function MostraData(ByVal data As Date?) As String
        If Not data.HasValue OrElse data.Value = Date.MinValue Then Return ""
        ' In a custom format the slash is replaced by the current culture's date separator.
        Return data.Value.ToString("dd/MM/yyyy")
    End Function

    Private Function LeInteiro(ByVal texto As String) As Integer?
        If texto = "" Then Return Nothing
        ' Only an empty box gives Nothing; CInt throws on non-numeric text, and every box read
        ' this way goes through Numeros_KeyPress.
        Return CInt(texto)
    End Function

    Private Sub Carregar(ByVal registro As Concurso)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            anoTextBox.Text = registro.Ano
            numeroTextBox.Text = registro.Numero
            tipoComboBox.SelectedIndex = -1
            ' Combo items read "code - text"; the item whose code equals the record's trimmed Tipo
            ' is selected, so Tipo "2" picks the item starting "2 - ". When none matches, the
            ' index stays -1, and & "" turns a Nothing Tipo into an empty string.
            For i As Integer = 0 To tipoComboBox.Items.Count - 1
                If Split(tipoComboBox.Items(i).ToString, " - ")(0) = Trim(registro.Tipo & "") Then tipoComboBox.SelectedIndex = i
            Next
            descricaoTextBox.Text = registro.Descricao
            ' Every date box set here also runs Datas_TextChanged.
            dataTextBox.Text = MostraData(registro.Data)
            homologadoTextBox.Text = MostraData(registro.Homologado)
            validadeTextBox.Text = MostraData(registro.Validade)
            prorrogadoDataTextBox.Text = MostraData(registro.ProrrogadoData)
            qtdeProvasTextBox.Text = registro.QTDE_PROVAS
            ' & "" turns a null count into an empty box.
            vagasAfroTextBox.Text = registro.VagasEspeciaisAfro & ""
            vagasDefTextBox.Text = registro.VagasEspeciaisDef & ""
            presidenteTextBox.Text = registro.Presidente
            leiTextBox.Text = registro.Lei
            leiProrrogadoTextBox.Text = registro.LeiProrrogado
            ' Setting the act codes fires atoTextBox_TextChanged, which fills both act
            ' descriptions.
            atoTextBox.Text = registro.IDAtosNormativo
            atoProrrogadoTextBox.Text = registro.IDAtosNormativoProrrogado
            dataPublicacaoEditalTextBox.Text = MostraData(registro.DataPublicacaoEdital)
            meioPublicacaoEditalTextBox.Text = registro.MeioPublicacaoEdital
            dataPublicacaoListaTextBox.Text = MostraData(registro.DataPublicacaoListaClassificacao)
            dataAtoHomologacaoTextBox.Text = MostraData(registro.DataAtoHomologacaoConcurso)
            dataValidadeInicialTextBox.Text = MostraData(registro.DataValidadeInicial)
            dataPublicacaoHomologacaoTextBox.Text = MostraData(registro.DataPublicacaoHomologacao)
            responsavelHomologacaoTextBox.Text = registro.CodigoResponsavelHomologacao & ""
            fatorArredondamentoTextBox.Text = registro.CodigoFatorArredondamento & ""
            ' The flag is stored as 1 or 0; any value other than 1 leaves the box unchecked.
            permiteAtribPontoCheckBox.Checked = (registro.PermiteAtribPontoTitulo = 1)
            observacaoTextBox.Text = registro.Observacao
        Else
            ' With no record, as with an empty table or a failed lookup, the form is blanked
            ' instead of keeping the previous contest.
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        ' Only text boxes placed directly on principalPanel are cleared; boxes inside nested
        ' containers keep their text.
        For Each controle As Control In principalPanel.Controls
            If TypeOf controle Is System.Windows.Forms.TextBox Then controle.Text = ""
        Next
        tipoComboBox.SelectedIndex = -1
        permiteAtribPontoCheckBox.Checked = False
    End Sub

    Private Function AlimentaObjeto() As Concurso
        Dim registro As New Concurso
        ' Val gives 0 for the empty code of a new contest.
        registro.ID = Val(codigoTextBox.Text)
        registro.Ano = anoTextBox.Text
        registro.Numero = numeroTextBox.Text
        ' Stores only the code before " - ", the reverse of the lookup in Carregar.
        registro.Tipo = Split(tipoComboBox.Text, " - ")(0)
        registro.Descricao = descricaoTextBox.Text
        ' salvarButton has already required these three dates and checked that they parse, so
        ' CDate gets a date; the optional dates go through LeData.
        registro.Data = CDate(dataTextBox.Text)
        registro.Homologado = CDate(homologadoTextBox.Text)
        registro.Validade = CDate(validadeTextBox.Text)
        registro.ProrrogadoData = LeData(prorrogadoDataTextBox.Text)
        registro.QTDE_PROVAS = qtdeProvasTextBox.Text
        registro.VagasEspeciaisAfro = LeInteiro(vagasAfroTextBox.Text)
        registro.VagasEspeciaisDef = LeInteiro(vagasDefTextBox.Text)
        registro.Presidente = presidenteTextBox.Text
        registro.Lei = leiTextBox.Text
        registro.LeiProrrogado = leiProrrogadoTextBox.Text
        registro.IDAtosNormativo = If(atoTextBox.Text = "", Nothing, atoTextBox.Text)
        registro.IDAtosNormativoProrrogado = If(atoProrrogadoTextBox.Text = "", Nothing, atoProrrogadoTextBox.Text)
        registro.DataPublicacaoEdital = LeData(dataPublicacaoEditalTextBox.Text)
        registro.MeioPublicacaoEdital = meioPublicacaoEditalTextBox.Text
        registro.DataPublicacaoListaClassificacao = LeData(dataPublicacaoListaTextBox.Text)
        registro.DataAtoHomologacaoConcurso = LeData(dataAtoHomologacaoTextBox.Text)
        registro.DataValidadeInicial = LeData(dataValidadeInicialTextBox.Text)
        registro.DataPublicacaoHomologacao = LeData(dataPublicacaoHomologacaoTextBox.Text)
        registro.CodigoResponsavelHomologacao = LeInteiro(responsavelHomologacaoTextBox.Text)
        registro.CodigoFatorArredondamento = LeInteiro(fatorArredondamentoTextBox.Text)
        ' Maps the check box back to the 1/0 flag that Carregar reads.
        registro.PermiteAtribPontoTitulo = If(permiteAtribPontoCheckBox.Checked, 1, 0)
        registro.Observacao = observacaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' A new contest belongs to the open year; its ID is given by the database.
        anoTextBox.Text = Ano
        numeroTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty code means no contest is shown, so there is nothing to alter.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Required boxes are checked in this order, and the first empty one gets focus, with its
        ' label taken from the same position in nomes.
        Dim obrigatorios = {numeroTextBox, descricaoTextBox, dataTextBox, homologadoTextBox, validadeTextBox}
        Dim nomes = {"Número", "Descrição", "Abertura", "Homologação", "Validade"}
        For i As Integer = 0 To obrigatorios.Length - 1
            If obrigatorios(i).Text = "" Then
                MsgBox("Campo " & nomes(i) & " obrigatório em branco!", MsgBoxStyle.Information)
                obrigatorios(i).Focus()
                Exit Sub
            End If
        Next
        ' The type's code is needed both for the duplicate check and for Tipo.
        If tipoComboBox.SelectedIndex < 0 Then
            MsgBox("Campo Tipo obrigatório em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
            Exit Sub
        End If
        For Each campo In {dataTextBox, homologadoTextBox, validadeTextBox, prorrogadoDataTextBox, dataPublicacaoEditalTextBox, dataPublicacaoListaTextBox, dataAtoHomologacaoTextBox, dataValidadeInicialTextBox, dataPublicacaoHomologacaoTextBox}
            ' Optional dates may stay empty, but any text in a date box must parse, so LeData's
            ' Nothing can only come from an empty box.
            If campo.Text <> "" And Not IsDate(campo.Text) Then
                MsgBox("Data inválida!", MsgBoxStyle.Information)
                campo.Focus()
                Exit Sub
            End If
        Next

        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' The check of number within type runs only on insert; CInt overflows on a number too
            ' large for an Integer.
            If (New ConcursoBusiness).VerificaNumero(CInt(numeroTextBox.Text), Split(tipoComboBox.Text, " - ")(0)) > 0 Then
                MsgBox("Número de Concurso já existente!", MsgBoxStyle.Information)
                numeroTextBox.Focus()
                Exit Sub
            End If
            resultado = (New ConcursoBusiness).Insert(AlimentaObjeto())
        Else
            resultado = (New ConcursoBusiness).Update(AlimentaObjeto())
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' The new ID is the highest of the firm.
            If operacao = OperacaoNet.Novo Then
                ' The whole list is fetched and sorted by ID to find the new record; if the list
                ' comes back empty, the typed values stay on screen with an empty code.
                Dim lista As List(Of Concurso) = (New ConcursoBusiness).List
                If lista IsNot Nothing AndAlso lista.Count > 0 Then Carregar(lista.OrderBy(Function(c) c.ID).Last)
            End If
            ' The form returns to browsing only after a successful save; on error it stays in edit
            ' mode with the typed values.
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The record is fetched again by code before deleting, and a missing one counts as an
        ' error.
        Dim registro As Concurso = (New ConcursoBusiness).GetConcurso(CInt(codigoTextBox.Text))
        If registro Is Nothing OrElse Not (New ConcursoBusiness).Delete(registro) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After deleting, the last contest is shown, or the form is blanked when GetLast gives
            ' Nothing.
            Carregar((New ConcursoBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new contest has no saved record to return to, so the last one is shown; an alteration
        ' reloads the stored values and drops the edits.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New ConcursoBusiness).GetLast)
        Else
            Carregar((New ConcursoBusiness).GetConcurso(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New ConcursoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' With no contest shown there is no code to step from.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Concurso = (New ConcursoBusiness).GetPrevious(CInt(codigoTextBox.Text))
        ' When the lookup gives Nothing, the current contest stays on screen.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Concurso = (New ConcursoBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ConcursoBusiness).GetLast)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaConcursoForm
        pesquisa.ShowDialog()
        ' If the search leaves ID as Nothing, the form is unchanged.
        If pesquisa.ID IsNot Nothing Then Carregar((New ConcursoBusiness).GetConcurso(CInt(pesquisa.ID)))
        ' Disposed only after ID is read, since a form shown with ShowDialog is not disposed when
        ' it closes.
        pesquisa.Dispose()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Concurso.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        ' Prints every contest from List, not just the one shown, together with the firm's data.
        relatorio.RegData("Concurso", (New ConcursoBusiness).List)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub atoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles atoTextBox.TextChanged, atoProrrogadoTextBox.TextChanged
        ' The act's type, number and year follow the typed code.
        Dim caixa As System.Windows.Forms.TextBox = sender
        ' One handler serves both act boxes; the sender picks which description box to fill.
        Dim descricao As System.Windows.Forms.TextBox = If(sender Is atoTextBox, atoDescricaoTextBox, atoProrrogadoDescricaoTextBox)
        ' An empty code skips the lookup, and a lookup that gives Nothing clears the description.
        Dim ato As AtoNormativo = If(caixa.Text = "", Nothing, (New AtoNormativoBusiness).GetAtoNormativo(caixa.Text))
        ' The description is TipoDescricao, a space, then Numero and Ano joined by a slash.
        descricao.Text = If(ato Is Nothing, "", ato.TipoDescricao & " " & ato.Numero & "/" & ato.Ano)
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroTextBox.KeyPress, qtdeProvasTextBox.KeyPress, vagasAfroTextBox.KeyPress, vagasDefTextBox.KeyPress, atoTextBox.KeyPress, atoProrrogadoTextBox.KeyPress, responsavelHomologacaoTextBox.KeyPress, fatorArredondamentoTextBox.KeyPress
        ' Keys for which Utils.SoNumeros returns 0 are swallowed and never reach the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress, homologadoTextBox.KeyPress, validadeTextBox.KeyPress, prorrogadoDataTextBox.KeyPress, dataPublicacaoEditalTextBox.KeyPress, dataPublicacaoListaTextBox.KeyPress, dataAtoHomologacaoTextBox.KeyPress, dataValidadeInicialTextBox.KeyPress, dataPublicacaoHomologacaoTextBox.KeyPress
        ' Same rule for the date boxes, with the box itself passed so Utils.SoData can judge the
        ' key against its text.
        If Utils.SoData(sender, Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub Datas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dataTextBox.TextChanged, homologadoTextBox.TextChanged, validadeTextBox.TextChanged, prorrogadoDataTextBox.TextChanged, dataPublicacaoEditalTextBox.TextChanged, dataPublicacaoListaTextBox.TextChanged, dataAtoHomologacaoTextBox.TextChanged, dataValidadeInicialTextBox.TextChanged, dataPublicacaoHomologacaoTextBox.TextChanged
        ' Runs for every change, including the text Carregar and MostraData put in.
        Utils.TextBoxData(sender)
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles numeroTextBox.KeyDown, tipoComboBox.KeyDown, descricaoTextBox.KeyDown, dataTextBox.KeyDown, homologadoTextBox.KeyDown, validadeTextBox.KeyDown, prorrogadoDataTextBox.KeyDown, qtdeProvasTextBox.KeyDown, vagasAfroTextBox.KeyDown, vagasDefTextBox.KeyDown, presidenteTextBox.KeyDown, leiTextBox.KeyDown, leiProrrogadoTextBox.KeyDown, dataPublicacaoEditalTextBox.KeyDown, meioPublicacaoEditalTextBox.KeyDown, dataPublicacaoListaTextBox.KeyDown, dataAtoHomologacaoTextBox.KeyDown, dataValidadeInicialTextBox.KeyDown, dataPublicacaoHomologacaoTextBox.KeyDown, responsavelHomologacaoTextBox.KeyDown, fatorArredondamentoTextBox.KeyDown, permiteAtribPontoCheckBox.KeyDown
        ' Enter moves to the next control in tab order, looking into nested containers and
        ' wrapping past the last one.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub atoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles atoTextBox.KeyDown, atoProrrogadoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty act opens the search of normative acts.
            If sender.Text = "" Then
                Dim pesquisa As New PesquisaAtoNormativoForm
                pesquisa.ShowDialog()
                ' A chosen code goes into the box and fires atoTextBox_TextChanged, which fills
                ' the description; otherwise the box stays empty.
                If pesquisa.codigo IsNot Nothing Then sender.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
            ' Focus moves on whether or not a code was chosen.
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub observacaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the observation box goes straight to the Salvar button.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ConcursoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus that Load set, now that the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True whenever any instance of this form is open, this one included.
        Return Application.OpenForms.OfType(Of ConcursoForm).Any
    End Function
#End Region
End Class

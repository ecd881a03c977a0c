Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Maintenance screen for Processo records. It loads one record into the fields, edits it, saves or
''' deletes it through ProcessoBusiness, and steps through the others.
''' </summary>
Public Class ProcessoForm

#Region "Atributos"
    ''' <summary>
    ''' Set by the New and Edit buttons. Save reads it to choose Insert or Update, and Cancel reads
    ''' it to choose which record to reload.
    ''' </summary>
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    Private Sub ProcessoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area. The division gives a Double that
        ' is converted to Integer, e.g. (1366 - 800) / 2 = 283.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' The table is created by the program on first use.
        If Not (New ProcessoBusiness).VerificaTabelaBanco Then Call (New ProcessoBusiness).CreateTableProcesso()

        ' With an empty table GetLast gives Nothing, and Carregar then clears the fields.
        Carregar((New ProcessoBusiness).GetLast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' The combos hold "code - label"; the item whose code is the stored value is selected.
    ''' </summary>
    Private Sub SelecionaItem(ByVal combo As System.Windows.Forms.ComboBox, ByVal valor As String)
        ' Starts unselected, so a value with no matching item leaves the combo empty. Trim(valor &
        ' "") turns Nothing into "". For example, a stored "2" selects the item whose text starts
        ' with "2 - ".
        combo.SelectedIndex = -1
        For i As Integer = 0 To combo.Items.Count - 1
            If Split(combo.Items(i).ToString, " - ")(0) = Trim(valor & "") Then combo.SelectedIndex = i
        Next
    End Sub

    Private Function CodigoItem(ByVal combo As System.Windows.Forms.ComboBox) As String
        ' Returns the text before the first " - ". An empty combo gives "", and a text without the
        ' separator comes back whole.
        Return Split(combo.Text, " - ")(0)
    End Function

    Private Sub Carregar(ByVal registro As Processo)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            SelecionaItem(tipoProcessoComboBox, registro.TipoProcesso)
            numeroProcessoTextBox.Text = registro.NumeroProcesso
            SelecionaItem(indAutoriaComboBox, registro.IndAutoria)
            SelecionaItem(indMateriaComboBox, registro.IndMateria)
            ' A process that is not judicial keeps 0 for its city and court.
            codigoMunicipioTextBox.Text = If(registro.CodigoMunicipio = "0", "", registro.CodigoMunicipio)
            ' Assigned after the city code, whose TextChanged handler fills in a UF, so the stored
            ' UF is the one kept.
            ufTextBox.Text = registro.UF
            idVaraTextBox.Text = If(registro.IdVara = "0", "", registro.IdVara)
            observacaoTextBox.Text = registro.Observacao
        Else
            ' Nothing to show (empty table, or no row with the asked ID) clears every field.
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    ''' <summary>
    ''' Clearing the city code also raises its TextChanged handler, which blanks the city name and
    ''' UF as well.
    ''' </summary>
    Private Sub Limpar()
        codigoTextBox.Clear()
        tipoProcessoComboBox.SelectedIndex = -1
        numeroProcessoTextBox.Clear()
        indAutoriaComboBox.SelectedIndex = -1
        indMateriaComboBox.SelectedIndex = -1
        codigoMunicipioTextBox.Clear()
        municipioDescricaoTextBox.Clear()
        ufTextBox.Clear()
        idVaraTextBox.Clear()
        observacaoTextBox.Clear()
    End Sub

    ''' <summary>
    ''' Builds a Processo from the screen for Insert, Update and Delete; the combos contribute only
    ''' their codes.
    ''' </summary>
    Private Function AlimentaObjeto() As Processo
        Dim registro As New Processo
        registro.ID = codigoTextBox.Text
        registro.TipoProcesso = CodigoItem(tipoProcessoComboBox)
        registro.NumeroProcesso = numeroProcessoTextBox.Text
        registro.IndAutoria = CodigoItem(indAutoriaComboBox)
        registro.IndMateria = CodigoItem(indMateriaComboBox)
        registro.Observacao = observacaoTextBox.Text
        registro.UF = ufTextBox.Text
        ' Mirrors Carregar: a blank city or court is stored as "0".
        registro.CodigoMunicipio = If(codigoMunicipioTextBox.Text = "", "0", codigoMunicipioTextBox.Text)
        registro.IdVara = If(idVaraTextBox.Text = "", "0", idVaraTextBox.Text)
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' The ID is an identity column: this shows the code the database will give.
        Dim ultimo As Integer? = (New ProcessoBusiness).GeraCodigo
        ' Nothing from GeraCodigo shows 1; a highest ID of 41 shows 42. After an insert the record
        ' is reloaded, so the ID the database really gave replaces this one.
        codigoTextBox.Text = If(ultimo, 0) + 1
        tipoProcessoComboBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' OrElse keeps CInt from running on an empty code. A count of zero or less means no row
        ' has that ID.
        If codigoTextBox.Text = "" OrElse (New ProcessoBusiness).VerificaRegistro(CInt(codigoTextBox.Text)) <= 0 Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        tipoProcessoComboBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Each check shows its message, focuses the field and stops, so only the first missing
        ' field is reported.
        If tipoProcessoComboBox.SelectedIndex < 0 Then
            MsgBox("Campo Tipo do Processo obrigatório em branco!", MsgBoxStyle.Information)
            tipoProcessoComboBox.Focus()
            Exit Sub
        End If
        If numeroProcessoTextBox.Text = "" Then
            MsgBox("Campo Número do Processo obrigatório em branco!", MsgBoxStyle.Information)
            numeroProcessoTextBox.Focus()
            Exit Sub
        End If
        If indAutoriaComboBox.SelectedIndex < 0 Then
            MsgBox("Campo Indicativo de Autoria obrigatório em branco!", MsgBoxStyle.Information)
            indAutoriaComboBox.Focus()
            Exit Sub
        End If
        If indMateriaComboBox.SelectedIndex < 0 Then
            MsgBox("Campo Matéria do Processo obrigatório em branco!", MsgBoxStyle.Information)
            indMateriaComboBox.Focus()
            Exit Sub
        End If
        ' A judicial process names the city and the court that judge it.
        If CodigoItem(tipoProcessoComboBox) = "2" Then
            ' Checks the city name, not the code. A code with no IBGE match leaves the name blank,
            ' so an unknown code is refused too.
            If municipioDescricaoTextBox.Text = "" Then
                MsgBox("Campo Município obrigatório em branco!", MsgBoxStyle.Information)
                codigoMunicipioTextBox.Focus()
                Exit Sub
            End If
            If idVaraTextBox.Text = "" Then
                MsgBox("Campo Vara obrigatório em branco!", MsgBoxStyle.Information)
                idVaraTextBox.Focus()
                Exit Sub
            End If
        End If

        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' Duplicate process numbers are checked only on insert; an update saves whatever
            ' number is on screen.
            If (New ProcessoBusiness).VerificaProcesso(numeroProcessoTextBox.Text) > 0 Then
                MsgBox("Número de Processo já existente!", MsgBoxStyle.Information)
                numeroProcessoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New ProcessoBusiness).Insert(AlimentaObjeto())
        Else
            resultado = (New ProcessoBusiness).Update(AlimentaObjeto())
        End If

        ' On failure the form stays in edit mode with the typed values, so they can be corrected
        ' and saved again.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' After an update the screen already shows the saved record; after an insert it is
            ' reloaded to show the real ID.
            If operacao = OperacaoNet.Novo Then Carregar((New ProcessoBusiness).GetLast)
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" OrElse (New ProcessoBusiness).VerificaRegistro(CInt(codigoTextBox.Text)) <= 0 Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Delete receives the record as rebuilt from the screen; afterwards the last remaining
        ' record is shown.
        If Not (New ProcessoBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            Carregar((New ProcessoBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A cancelled insert, or an empty code, falls back to the last record. Otherwise the
        ' record is reread from the database, dropping unsaved edits.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New ProcessoBusiness).GetLast)
        Else
            Carregar((New ProcessoBusiness).GetProcesso(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New ProcessoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' At the first record GetPrevious gives Nothing, and the current record stays on screen.
        Dim registro As Processo = (New ProcessoBusiness).GetPrevious(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' At the last record GetNext gives Nothing, and the screen is left as it is.
        Dim registro As Processo = (New ProcessoBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ProcessoBusiness).GetLast)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaProcessoForm
        pesquisa.ShowDialog()
        ' A Nothing code means the search was closed without a choice; the current record then
        ' stays.
        If pesquisa.codigo IsNot Nothing Then Carregar((New ProcessoBusiness).GetProcesso(CInt(pesquisa.codigo)))
        pesquisa.Dispose()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        ' The layout is read from a fixed path. Clearing the report's own databases makes it use
        ' only the objects registered below. The layout must define a "usuario" variable.
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Processo.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("Processo", (New ProcessoBusiness).ListRelatorio)
        ' Compile runs after all data is registered and before Show.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub codigoMunicipioTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codigoMunicipioTextBox.TextChanged
        ' The city's name and state follow the typed IBGE code.
        Dim cidade As CidadesIBGE = Nothing
        ' An unknown code gives Nothing, which blanks the name but keeps the UF already shown;
        ' only an empty code clears the UF.
        If codigoMunicipioTextBox.Text <> "" Then cidade = (New CidadesIBGEBusiness).GetCodigo(codigoMunicipioTextBox.Text)
        municipioDescricaoTextBox.Text = If(cidade Is Nothing, "", cidade.Cidade)
        If cidade IsNot Nothing Then ufTextBox.Text = cidade.Estado
        If codigoMunicipioTextBox.Text = "" Then ufTextBox.Clear()
    End Sub

    Private Sub numeroProcessoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles numeroProcessoTextBox.KeyPress, codigoMunicipioTextBox.KeyPress, idVaraTextBox.KeyPress
        ' A result of 0 from SoNumeros marks the key as rejected. Setting Handled drops the
        ' character, so the three fields take digits only.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoProcessoComboBox.KeyDown, numeroProcessoTextBox.KeyDown, indAutoriaComboBox.KeyDown, indMateriaComboBox.KeyDown, idVaraTextBox.KeyDown
        ' Enter moves to the next tab stop, wrapping at the end. The city code and observation
        ' fields have their own Enter handlers.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub codigoMunicipioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoMunicipioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty city opens the IBGE city search.
            If codigoMunicipioTextBox.Text = "" Then
                Dim pesquisa As New PesquisaCidadesIBGEForm
                pesquisa.ShowDialog()
                ' Setting the code raises TextChanged, which fills in the city name and UF.
                If pesquisa.Codigo IsNot Nothing Then codigoMunicipioTextBox.Text = pesquisa.Codigo
                pesquisa.Dispose()
            End If
            ' Focus moves on to the court whether or not the search was opened.
            idVaraTextBox.Focus()
        End If
    End Sub

    Private Sub observacaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles observacaoTextBox.KeyDown
        ' Enter on the last field moves the focus to Save.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Load runs before the form is visible, so the focus is set again once it is shown.
    ''' </summary>
    Private Sub ProcessoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' True when any ProcessoForm is open, this instance included.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of ProcessoForm).Any
    End Function
#End Region
End Class

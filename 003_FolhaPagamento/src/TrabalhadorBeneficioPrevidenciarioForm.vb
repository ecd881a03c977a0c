Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Social security benefits paid to a worker (TrabalhadorBeneficioPrevidenciario, eSocial).
''' Codigo, set by the launcher or FPPE45, selects the worker; a worker may hold several benefits.
''' </summary>
Public Class TrabalhadorBeneficioPrevidenciarioForm

#Region "Atributos"
    Public Codigo As Integer
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' Holds the full record currently shown in the fields, fetched again in CarregarLinha; it
    ''' stays Nothing when the grid has no focused row, and Alterar, Excluir and the duplicate check
    ''' in Salvar read its ID.
    ''' </summary>
    Dim beneficioAtual As TrabalhadorBeneficioPrevidenciario
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Centres the window in the primary screen's working area: for example, a 1920×1040 area and
    ''' an 800×600 form give the point (560, 220).
    ''' </summary>
    Private Sub TrabalhadorBeneficioPrevidenciarioForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Codigo must be set before the form is shown, because every list, lookup and insert on
        ' this form is filtered by it or stamped with it.
        codigoTextBox.Text = Codigo
        nomeTextBox.Text = (New FuncionarioBusiness).GetNome(Codigo)
        CarregaGrid()
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub CarregaGrid()
        Dim negocio As New TrabalhadorBeneficioPrevBusiness
        ' The report list brings the descriptions; it leaves out benefits whose type is not in
        ' the eSocial table, so the worker's first benefit is shown at least.
        Dim lista As List(Of TrabalhadorBeneficioPrevidenciario) = negocio.RelatorioList()
        ' RelatorioList holds benefits of all workers, so it is narrowed to this worker; a Nothing
        ' result is treated as an empty list.
        lista = If(lista, New List(Of TrabalhadorBeneficioPrevidenciario)).Where(Function(b) b.Codigo = Codigo).ToList
        If lista.Count = 0 Then
            Dim primeiro As TrabalhadorBeneficioPrevidenciario = negocio.GetTrabalhadorBeneficio(Codigo)
            If primeiro IsNot Nothing Then lista.Add(primeiro)
        End If
        ' The list bound here is the same one Salvar reads back from DataSource to look for a
        ' repeated benefit number.
        beneficioGridControl.DataSource = lista
        beneficioGridControl.Refresh()
        ' Loading after binding makes the fields, and beneficioAtual, follow the row the grid
        ' focuses after a reload, or clear when there is none.
        CarregarLinha()
    End Sub

    Private Sub CarregarLinha()
        Dim linha As TrabalhadorBeneficioPrevidenciario = beneficioGridView.GetFocusedRow
        ' The grid row only carries report columns, so the whole record is fetched again by worker
        ' and ID; FirstOrDefault gives Nothing when it is gone, and the fields are then left
        ' empty.
        Carregar(If(linha Is Nothing, Nothing, (New TrabalhadorBeneficioPrevBusiness).List(Codigo, linha.ID).FirstOrDefault))
    End Sub

    Private Sub Carregar(ByVal registro As TrabalhadorBeneficioPrevidenciario)
        beneficioAtual = registro
        ' Clearing first matters because dates are only written when they have a value, so without
        ' it a previous record's date would stay on screen.
        Limpar()
        If registro Is Nothing Then Exit Sub
        tipoTextBox.Text = registro.TipoBeneficio
        numeroTextBox.Text = registro.NumeroBeneficio
        pensionistaTextBox.Text = registro.NomePensionista
        If registro.DataNascimento.HasValue Then nascimentoTextBox.Text = registro.DataNascimento.Value.ToString("dd/MM/yyyy")
        ' Concatenating with an empty string turns the numeric value into text, and a Nothing
        ' value into an empty box.
        qualificacaoTextBox.Text = registro.QualificacaoPensionista & ""
        tipoDocumentoTextBox.Text = registro.TipoDocumentoPessoal & ""
        documentoTextBox.Text = registro.NumeroDocumentoPessoal
        idPensionistaTextBox.Text = registro.IDAFPAI99 & ""
        cessacaoTextBox.Text = registro.CessacaoBeneficio & ""
        pensaoMorteTextBox.Text = registro.TipoPensaoMorte & ""
        If registro.DataObitoInstituidor.HasValue Then obitoTextBox.Text = registro.DataObitoInstituidor.Value.ToString("dd/MM/yyyy")
        matriculaTextBox.Text = registro.MatriculaOrigem
        cnpjTextBox.Text = registro.CnpjOrigem
        paridadeCheckBox.Checked = registro.Paridade
        pensaoJudicialCheckBox.Checked = registro.PensaoJudicial
    End Sub

    Private Sub beneficioGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles beneficioGridView.FocusedRowChanged
        ' Moving between rows while Save is enabled (in edit mode) must not overwrite the fields
        ' being typed or change beneficioAtual.
        If Not salvarButton.Enabled Then CarregarLinha()
    End Sub

    Private Function Caixas() As TextBox()
        ' The one list of editable text boxes, shared by Trava and Limpar; a new text field must
        ' be added here to be locked, unlocked and cleared with the others.
        Return New TextBox() {tipoTextBox, numeroTextBox, pensionistaTextBox, nascimentoTextBox, qualificacaoTextBox, tipoDocumentoTextBox, documentoTextBox, idPensionistaTextBox, cessacaoTextBox, pensaoMorteTextBox, obitoTextBox, matriculaTextBox, cnpjTextBox}
    End Function

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        Dim editar As Boolean = (estado = Botoes.Editar)
        ' The grid is disabled while editing so the focused row, and with it beneficioAtual,
        ' cannot change under an Alteracao.
        beneficioGridControl.Enabled = Not editar
        For Each c As TextBox In Caixas()
            c.ReadOnly = Not editar
        Next
        paridadeCheckBox.Enabled = editar
        pensaoJudicialCheckBox.Enabled = editar
    End Sub

    Private Sub Limpar()
        For Each c As TextBox In Caixas()
            c.Clear()
        Next
        paridadeCheckBox.Checked = False
        pensaoJudicialCheckBox.Checked = False
    End Sub

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Clearing after the unlock leaves the fields empty; beneficioAtual keeps the previous
        ' record, but AlimentaObjeto does not copy its ID for Novo.
        Limpar()
        tipoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If beneficioAtual Is Nothing Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        tipoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If tipoTextBox.Text = "" Then
            MsgBox("Campo Tipo de Benefício obrigatorio em branco!", MsgBoxStyle.Information)
            tipoTextBox.Focus()
            Exit Sub
        End If
        If numeroTextBox.Text = "" Then
            MsgBox("Campo Nº Benefício obrigatorio em branco!", MsgBoxStyle.Information)
            numeroTextBox.Focus()
            Exit Sub
        End If
        ' Dates are optional, but a filled one must parse, since AlimentaObjeto converts them with
        ' CDate and would otherwise fail.
        For Each data As TextBox In New TextBox() {nascimentoTextBox, obitoTextBox}
            If data.Text <> "" And Not IsDate(data.Text) Then
                MsgBox("Data inválida!", MsgBoxStyle.Information)
                data.Focus()
                Exit Sub
            End If
        Next
        ' The benefit number is not repeated for the worker.
        Dim lista As List(Of TrabalhadorBeneficioPrevidenciario) = beneficioGridControl.DataSource
        ' Checked against the grid list, which holds only this worker's benefits; under Alteracao
        ' the edited record itself is skipped, so saving ID 5 with its own number "123" passes
        ' while another row with "123" blocks it.
        If lista IsNot Nothing AndAlso lista.Any(Function(b) b.NumeroBeneficio = numeroTextBox.Text And (operacao = OperacaoNet.Novo OrElse b.ID <> beneficioAtual.ID)) Then
            MsgBox("Benefício já cadastrado para este trabalhador!", MsgBoxStyle.Information)
            numeroTextBox.Focus()
            Exit Sub
        End If

        Dim negocio As New TrabalhadorBeneficioPrevBusiness
        Dim registro As TrabalhadorBeneficioPrevidenciario = AlimentaObjeto()
        Dim resultado As Boolean
        ' An Alteracao whose record no longer exists for this worker falls to Insert, so the
        ' edited data is stored as a new benefit.
        If operacao = OperacaoNet.Alteracao AndAlso negocio.VerificaTrabalhador(Codigo, registro.ID) > 0 Then
            resultado = negocio.Update(registro)
        Else
            resultado = negocio.Insert(registro)
        End If
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
            ' Locking comes first so that reloading the grid, which refocuses a row, also reloads
            ' the fields.
            CarregaGrid()
        End If
    End Sub

    Private Function AlimentaObjeto() As TrabalhadorBeneficioPrevidenciario
        Dim registro As New TrabalhadorBeneficioPrevidenciario
        ' Only an Alteracao carries the ID over; a new record leaves it at its default for Insert.
        If operacao = OperacaoNet.Alteracao Then registro.ID = beneficioAtual.ID
        registro.Codigo = Codigo
        registro.TipoBeneficio = tipoTextBox.Text
        registro.NumeroBeneficio = numeroTextBox.Text
        registro.NomePensionista = pensionistaTextBox.Text
        If nascimentoTextBox.Text <> "" Then registro.DataNascimento = CDate(nascimentoTextBox.Text)
        ' Optional numeric fields stay at their default when empty; the KeyPress filter keeps them
        ' to digits, so CInt gets numeric text.
        If qualificacaoTextBox.Text <> "" Then registro.QualificacaoPensionista = CInt(qualificacaoTextBox.Text)
        If tipoDocumentoTextBox.Text <> "" Then registro.TipoDocumentoPessoal = CInt(tipoDocumentoTextBox.Text)
        registro.NumeroDocumentoPessoal = documentoTextBox.Text
        If idPensionistaTextBox.Text <> "" Then registro.IDAFPAI99 = CInt(idPensionistaTextBox.Text)
        If cessacaoTextBox.Text <> "" Then registro.CessacaoBeneficio = CInt(cessacaoTextBox.Text)
        If pensaoMorteTextBox.Text <> "" Then registro.TipoPensaoMorte = CInt(pensaoMorteTextBox.Text)
        If obitoTextBox.Text <> "" Then registro.DataObitoInstituidor = CDate(obitoTextBox.Text)
        registro.MatriculaOrigem = matriculaTextBox.Text
        registro.CnpjOrigem = cnpjTextBox.Text
        registro.Paridade = paridadeCheckBox.Checked
        registro.PensaoJudicial = pensaoJudicialCheckBox.Checked
        Return registro
    End Function

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If beneficioAtual Is Nothing Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Deletes by record ID only; on success the grid reload moves focus to another row or
        ' clears the fields and beneficioAtual.
        If Not (New TrabalhadorBeneficioPrevBusiness).Delete(beneficioAtual.ID) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            CarregaGrid()
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Trava(Botoes.Inicio)
        ' Read mode is restored first, then the focused row is fetched again, discarding whatever
        ' was typed.
        CarregarLinha()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_TrabalhadorBeneficioPrevidenciario.mrt")
        ' The report's own connections are dropped so it prints only the data registered below,
        ' which covers the benefits of all workers, not just this one.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = [Shared].Usuario
        relatorio.RegData("Firma", (New FirmaBusiness).GetFirma)
        relatorio.RegData("TrabalhadorBeneficioPrevidenciario", (New TrabalhadorBeneficioPrevBusiness).RelatorioList())
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub Datas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nascimentoTextBox.TextChanged, obitoTextBox.TextChanged
        ' The date helper runs only on editable boxes, so filling them from a record in read mode
        ' leaves the loaded text untouched.
        If Not CType(sender, TextBox).ReadOnly Then Utils.TextBoxData(sender)
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipoTextBox.KeyPress, nascimentoTextBox.KeyPress, qualificacaoTextBox.KeyPress, tipoDocumentoTextBox.KeyPress, idPensionistaTextBox.KeyPress, cessacaoTextBox.KeyPress, pensaoMorteTextBox.KeyPress, obitoTextBox.KeyPress, cnpjTextBox.KeyPress
        ' A zero result from Utils.SoNumeros discards the key press, keeping these boxes to the
        ' characters that helper allows.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoTextBox.KeyDown, numeroTextBox.KeyDown, pensionistaTextBox.KeyDown, nascimentoTextBox.KeyDown, qualificacaoTextBox.KeyDown, tipoDocumentoTextBox.KeyDown, documentoTextBox.KeyDown, idPensionistaTextBox.KeyDown, cessacaoTextBox.KeyDown, pensaoMorteTextBox.KeyDown, obitoTextBox.KeyDown, matriculaTextBox.KeyDown, cnpjTextBox.KeyDown, paridadeCheckBox.KeyDown, pensaoJudicialCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter walks through the fields in tab order; the last field sends focus to Save
            ' instead.
            If sender Is pensaoJudicialCheckBox Then
                botoesToolStrip.Focus()
                salvarButton.Select()
            Else
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub TrabalhadorBeneficioPrevidenciarioForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' Returns True when any instance of this form is already open, this one included once it
        ' is open.
        If Application.OpenForms.OfType(Of TrabalhadorBeneficioPrevidenciarioForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

Imports Business
Imports EnumHelper

''' <summary>
''' The employer's eSocial settings: one row of InformacaoEmpregador, changed in place.
''' </summary>
Public Class InformacaoEmpregadorForm

#Region "Atributos"
    ''' <summary>
    ''' Decides whether the next save inserts or updates. alterarButton_Click sets it, and both
    ''' salvarButton_Click and Trava read it.
    ''' </summary>
    Dim operacao As OperacaoNet
    ''' <summary>
    ''' Holds the row last loaded at startup or last saved. A successful save replaces it with the
    ''' record built from the screen.
    ''' </summary>
    Dim informacaoAtual As InformacaoEmpregador
#End Region

#Region "Métodos"

    Private Sub InformacaoEmpregadorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. The divisions give fractional
        ' values, which become whole pixels when they are passed to Point.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        Dim negocio As New InformacaoEmpregadorBusiness
        ' Tables and code lists are created and filled the first time the screen opens.
        If Not negocio.VerificaInformacao Then
            ' The alteration runs only right after the table is created, in the same first-time
            ' branch.
            negocio.CreateTableInformacao()
            negocio.AlteraTableInformacaoEmpregador()
        End If
        If Not negocio.VerificaNatureza Then
            ' The code list is filled only when the table creation reports success, so no insert
            ' is attempted into a table that failed to be created.
            If negocio.CreateTableNaturezaJuridica() Then negocio.InsertNatureza()
        End If
        If Not negocio.VerificaClassificacao Then
            If negocio.CreateTableClassificacao() Then negocio.InsertClassificacao()
        End If

        ' If no row is stored this may be Nothing. Carregar then leaves the fields as designed.
        informacaoAtual = negocio.GetInformacaoEmpregador
        Carregar(informacaoAtual)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub Carregar(ByVal registro As InformacaoEmpregador)
        ' With no row, nothing is loaded. The first Alterar click then finds no stored record and
        ' switches to insert mode.
        If registro Is Nothing Then Exit Sub
        classificacaoTextBox.Text = registro.ClassificacaoTributaria
        naturezaTextBox.Text = registro.NaturezaJuridica
        municipioTextBox.Text = registro.CodigoMunicipio
        contatoTextBox.Text = registro.Contato
        ufTextBox.Text = registro.UF
        cnpjEmpregadorTextBox.Text = registro.CnpjEmpregador
        razaoSocialTextBox.Text = registro.RazaoSocial
        nomeEnteTextBox.Text = registro.NomeEnte
        SelecionaCombo(cooperativaComboBox, registro.Cooperativa)
        SelecionaCombo(construtoraComboBox, registro.Construtora)
        SelecionaCombo(desoneracaoComboBox, registro.Desoneracao)
        SelecionaCombo(situacaoComboBox, registro.Situacao)
        SelecionaCombo(subtetoComboBox, registro.Subteto)
        SelecionaCombo(ambienteComboBox, registro.Ambiente)
        ' Shown with two decimals, so 1234.5 appears as 1234.50 plus the culture's grouping.
        ' AlimentaObjeto reads it back with CDec.
        valorSubtetoTextBox.Text = FormatNumber(registro.ValorSubteto, 2)
        versaoTextBox.Text = registro.VersaoeSocial
        siafiTextBox.Text = registro.SIAFI
        nrRegEttTextBox.Text = registro.NrRegEtt
        cnpjEFRTextBox.Text = registro.CNPJEFR
        caminhoXMLTextBox.Text = registro.CaminhoXML
        ' These five flags are stored as "S"/"N" text. Any other value, Nothing included, leaves
        ' the box unchecked. The Boolean flags below map directly.
        multTabRubrCheckBox.Checked = (registro.MultTabRubr = "S")
        indEntEdCheckBox.Checked = (registro.IndEntEd = "S")
        indEttCheckBox.Checked = (registro.IndEtt = "S")
        ideEFRCheckBox.Checked = (registro.IdeEFR = "S")
        rppsCheckBox.Checked = (registro.RPPS = "S")
        parcelaUnica13CheckBox.Checked = registro.ParcelaUnica13
        geraApenas13CheckBox.Checked = registro.geraApenas13Salario
        gera13AnoCheckBox.Checked = registro.gera13Ano
        gera13AnoAdiantamentoCheckBox.Checked = registro.gera13AnoAdiantamento
        naoGeraAdiantamento13CheckBox.Checked = registro.NaoGeraAdiantamento13Salario
        naoGeraFeriasCheckBox.Checked = registro.NaoGeraFeriasESocial
    End Sub

    ''' <summary>
    ''' Each combo item starts with its code and a dash ("1 - Produção"); the code picks the item.
    ''' </summary>
    Private Sub SelecionaCombo(ByVal combo As System.Windows.Forms.ComboBox, ByVal valor As String)
        ' Clearing first means a value with no matching item leaves the combo empty instead of
        ' keeping an earlier selection.
        combo.SelectedIndex = -1
        For i As Integer = 0 To combo.Items.Count - 1
            ' The trailing space stops code "1" from matching an item starting "10 - ". A blank or
            ' Nothing value matches nothing. If several items match, the last one stays selected.
            If Trim(valor) <> "" AndAlso combo.Items(i).ToString.StartsWith(Trim(valor) & " ") Then combo.SelectedIndex = i
        Next
    End Sub

    Private Function ValorCombo(ByVal combo As System.Windows.Forms.ComboBox) As String
        ' No selection gives Nothing rather than an empty string, so the field is stored without a
        ' value.
        If combo.SelectedIndex = -1 Then Return Nothing
        ' Takes the text up to the first space, so "1 - Produção" yields "1". This is the inverse
        ' of SelecionaCombo.
        Return Split(combo.Text, " ")(0)
    End Function

    Private Function SimNao(ByVal caixa As CheckBox) As String
        Return If(caixa.Checked, "S", "N")
    End Function

    Private Function AlimentaObjeto() As InformacaoEmpregador
        Dim registro As New InformacaoEmpregador
        registro.ClassificacaoTributaria = classificacaoTextBox.Text
        registro.NaturezaJuridica = naturezaTextBox.Text
        registro.CodigoMunicipio = municipioTextBox.Text
        ' Only Contato turns an empty box into Nothing. The other text boxes are stored as typed,
        ' empty strings included.
        registro.Contato = If(contatoTextBox.Text = "", Nothing, contatoTextBox.Text)
        registro.UF = ufTextBox.Text
        registro.CnpjEmpregador = cnpjEmpregadorTextBox.Text
        registro.RazaoSocial = razaoSocialTextBox.Text
        registro.NomeEnte = nomeEnteTextBox.Text
        registro.Cooperativa = ValorCombo(cooperativaComboBox)
        registro.Construtora = ValorCombo(construtoraComboBox)
        registro.Desoneracao = ValorCombo(desoneracaoComboBox)
        registro.Situacao = ValorCombo(situacaoComboBox)
        registro.Subteto = ValorCombo(subtetoComboBox)
        registro.Ambiente = ValorCombo(ambienteComboBox)
        ' Empty or non-numeric text stores 0 instead of letting CDec throw.
        registro.ValorSubteto = If(IsNumeric(valorSubtetoTextBox.Text), CDec(valorSubtetoTextBox.Text), 0)
        registro.VersaoeSocial = versaoTextBox.Text
        registro.SIAFI = siafiTextBox.Text
        registro.NrRegEtt = nrRegEttTextBox.Text
        registro.CNPJEFR = cnpjEFRTextBox.Text
        registro.CaminhoXML = caminhoXMLTextBox.Text
        registro.MultTabRubr = SimNao(multTabRubrCheckBox)
        registro.IndEntEd = SimNao(indEntEdCheckBox)
        registro.IndEtt = SimNao(indEttCheckBox)
        registro.IdeEFR = SimNao(ideEFRCheckBox)
        registro.RPPS = SimNao(rppsCheckBox)
        registro.ParcelaUnica13 = parcelaUnica13CheckBox.Checked
        registro.geraApenas13Salario = geraApenas13CheckBox.Checked
        registro.gera13Ano = gera13AnoCheckBox.Checked
        registro.gera13AnoAdiantamento = gera13AnoAdiantamentoCheckBox.Checked
        registro.NaoGeraAdiantamento13Salario = naoGeraAdiantamento13CheckBox.Checked
        registro.NaoGeraFeriasESocial = naoGeraFeriasCheckBox.Checked
        Return registro
    End Function

    Private Sub Trava(ByVal estado As Botoes)
        ' Utils.Trava receives the toolbar, the requested state and the main frame whose controls
        ' it governs.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' Update finds the row by its municipality code, so an existing row keeps it.
        municipioTextBox.ReadOnly = (estado = Botoes.Editar And operacao = OperacaoNet.Alteracao)
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' With no row stored yet, the first save inserts it.
        If (New InformacaoEmpregadorBusiness).VerificaRegistro = 0 Then
            operacao = OperacaoNet.Novo
        Else
            operacao = OperacaoNet.Alteracao
        End If
        ' Trava reads operacao to decide the municipality lock, so operacao must be set before
        ' this call.
        Trava(Botoes.Editar)
        classificacaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The checks run in order and stop at the first failing field, giving it focus. The CNPJ
        ' is validated only when it is filled in.
        If classificacaoTextBox.Text = "" Then
            MsgBox("Campo Classificação Tributária obrigatorio em branco!", MsgBoxStyle.Information)
            classificacaoTextBox.Focus()
        ElseIf naturezaTextBox.Text = "" Then
            MsgBox("Campo Natureza Jurídica obrigatorio em branco!", MsgBoxStyle.Information)
            naturezaTextBox.Focus()
        ElseIf municipioTextBox.Text = "" Then
            MsgBox("Campo Código do Município obrigatorio em branco!", MsgBoxStyle.Information)
            municipioTextBox.Focus()
        ElseIf cnpjEmpregadorTextBox.Text <> "" AndAlso Not Utils.ValidaCNPJ(cnpjEmpregadorTextBox.Text) Then
            MsgBox("Campo CNPJ Empregador inválido!", MsgBoxStyle.Information)
            cnpjEmpregadorTextBox.Focus()
        Else
            ' The record is built fresh from the controls. Any property AlimentaObjeto does not
            ' set keeps the class default instead of the value in informacaoAtual.
            Dim registro As InformacaoEmpregador = AlimentaObjeto()
            Dim resultado As Boolean
            ' operacao is Novo only when alterarButton_Click found no stored row. Saving without
            ' first pressing Alterar leaves it at its default value.
            If operacao = OperacaoNet.Novo Then
                resultado = (New InformacaoEmpregadorBusiness).Insert(registro)
            Else
                resultado = (New InformacaoEmpregadorBusiness).Update(registro)
            End If
            ' On failure, Trava is not called, so the form stays in edit mode and the user can
            ' retry or cancel.
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                informacaoAtual = registro
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' Clearing first matters because Carregar exits early on Nothing. Without it, the edited
        ' values would stay on screen whenever no row is stored.
        Utils.Limpar(principalPanel, Nothing)
        Carregar((New InformacaoEmpregadorBusiness).GetInformacaoEmpregador)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub Campo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles classificacaoTextBox.KeyDown, naturezaTextBox.KeyDown, municipioTextBox.KeyDown, contatoTextBox.KeyDown, ufTextBox.KeyDown, cnpjEmpregadorTextBox.KeyDown, razaoSocialTextBox.KeyDown, nomeEnteTextBox.KeyDown, cooperativaComboBox.KeyDown, construtoraComboBox.KeyDown, desoneracaoComboBox.KeyDown, situacaoComboBox.KeyDown, subtetoComboBox.KeyDown, valorSubtetoTextBox.KeyDown, ambienteComboBox.KeyDown, versaoTextBox.KeyDown, siafiTextBox.KeyDown, nrRegEttTextBox.KeyDown, cnpjEFRTextBox.KeyDown, caminhoXMLTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub Numero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles classificacaoTextBox.KeyPress, naturezaTextBox.KeyPress, municipioTextBox.KeyPress, contatoTextBox.KeyPress, cnpjEmpregadorTextBox.KeyPress, cnpjEFRTextBox.KeyPress
        ' Only the six handled fields filter keystrokes. UF, the names, the version and the XML
        ' path accept any character.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub valorSubtetoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles valorSubtetoTextBox.KeyPress
        ' Unlike the digit filter, the decimal filter also receives the text box itself, passed as
        ' sender.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub InformacaoEmpregadorForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focusing the toolbar and then selecting Alterar leaves that button active when the form
        ' first appears.
        botoesToolStrip.Focus()
        alterarButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' Looks for any open instance of this form type, this one included once it is shown.
        If Application.OpenForms.OfType(Of InformacaoEmpregadorForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

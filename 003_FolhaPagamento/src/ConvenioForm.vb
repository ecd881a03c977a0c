Imports System.ComponentModel
Imports Business

Public Class ConvenioForm

#Region "Atributos"

    Dim operacao As EnumHelper.OperacaoNet
    Dim convenioAtual As Business.Convenio
    Dim convenioList As List(Of Business.Convenio)
    Dim CODENTIDADE As String

#End Region

#Region "Construtores"
    ''' <summary>
    ''' Returns a boxed Boolean that is True when any ConvenioForm is in Application.OpenForms, and
    ''' that includes this instance once it has been shown.
    ''' </summary>
    Public Function VerificaAbertura() As Object
        If Application.OpenForms.OfType(Of ConvenioForm).Any Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Inicia uma instância da classe ConvenioForm.
    ''' </summary>
    Public Sub New()

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Insira qualquer inicialização após a chamada InitializeComponent().

    End Sub
#End Region

#Region "Eventos"

    ''' <summary>
    ''' Carrega o formulário de cadastro de convênios.
    ''' </summary>
    ''' <param name="sender">Instância que dispara o evento.</param>
    ''' <param name="e">Argumento do evento.</param>
    Private Sub ConvenioForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a working width of
        ' 1366 and a form width of 800 give a left edge of (1366 - 800) / 2 = 283.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Me.Activate()

        ' The form opens on the last record. If GetLast returns Nothing, Carregar leaves the
        ' fields as designed.
        convenioAtual = New ConvenioBusiness().GetLast()
        Carregar(convenioAtual)
        Trava(EnumHelper.Botoes.Inicio)

        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()

    End Sub

    ''' <summary>
    ''' Exibe os dados do convênio no formulário.
    ''' </summary>
    ''' <param name="registro">Convênio a ser exibido.</param>
    Private Sub Carregar(registro As Business.Convenio)

        ' A Nothing record leaves every field untouched, so callers that want an empty form must
        ' call Utils.Limpar themselves, as excluir and cancelar do.
        If Not registro Is Nothing Then
            codigoTextBox.Text = registro.Id
            ' Setting the entity code raises TextChanged when the text changes, which runs
            ' CarregarEntidade and rebuilds the layout combo. This happens before the layout text
            ' is assigned below, so the layout is matched against that bank's list.
            codigoEntidadeTextBox.Text = registro.IdContasEntidade
            codigoConvenioTextBox.Text = registro.CodigoConvenio
            nomeConvenioTextBox.Text = registro.NomeConvenio
            cnpjConvenioTextBox.Text = registro.CNPJConvenio
            razaoSocialTextBox.Text = registro.RazaoSocialConvenio
            leiauteComboBox.Text = registro.Leiaute

            ' This reverses AlimentaObjeto, which stores "1" or "0". Nothing or any value that
            ' converts to False shows as unchecked.
            If registro.GeraCreditosBancarios Is Nothing OrElse Not CBool(registro.GeraCreditosBancarios) Then
                geraCreditoCheckBox.CheckState = CheckState.Unchecked
            Else
                geraCreditoCheckBox.CheckState = CheckState.Checked
            End If
        End If

    End Sub

    ''' <summary>
    ''' Habilita ou bloqueia os botões e campos conforme o estado da edição.
    ''' </summary>
    ''' <param name="botao">Estado dos botões.</param>
    Private Sub Trava(botao As EnumHelper.Botoes)

        Utils.Trava(botoesToolStrip, botao, principalFrame, Nothing)

    End Sub

    ''' <summary>
    ''' Dispara o evento de Click no novo.
    ''' </summary>
    ''' <param name="sender">Instância que dispara o evento.</param>
    ''' <param name="e">Argumento do evento.</param>
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click

        ' Salvar later reads this field to call Insert instead of Update.
        operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        Utils.Limpar(Me.principalPanel, Nothing)
        Me.geraCreditoCheckBox.CheckState = CheckState.Checked

        ' The new code is one above the value GeraCodigo returns, or 1 when it returns no value.
        ' For example, 7 gives 8, and an empty result gives 1.
        Dim codigo As Integer? = New ConvenioBusiness().GeraCodigo()

        If Not codigo.HasValue Then
            codigo = 1
        Else
            codigo = codigo + 1
        End If

        Me.codigoTextBox.Text = CStr(codigo.Value)

        Me.codigoEntidadeTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Dispara o evento de Click no alterar.
    ''' </summary>
    ''' <param name="sender">Instância que dispara o evento.</param>
    ''' <param name="e">Argumento do evento.</param>
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click

        ' An empty code means no record is loaded, so there is nothing to edit.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Exclamation)
        Else
            operacao = EnumHelper.OperacaoNet.Alteracao
            Trava(EnumHelper.Botoes.Editar)
        End If

    End Sub

    ''' <summary>
    ''' Dispara o evento de Click no salvar.
    ''' </summary>
    ''' <param name="sender">Instância que dispara o evento.</param>
    ''' <param name="e">Argumento do evento.</param>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        ' The bank code box is filled only by an entity lookup, and CarregarEntidade clears it
        ' when the code matches no entity, so saving requires an entity found that way.
        If codigoBancoTextBox.Text = "" Then
            MsgBox("Campo Código da Entidade invalido!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            codigoEntidadeTextBox.Focus()
            Exit Sub
        End If

        ' The CNPJ check runs only on values longer than 11 characters. Shorter values are saved
        ' without it.
        If cnpjConvenioTextBox.Text.Length > 11 Then
            If Not Utils.ValidaCNPJ(cnpjConvenioTextBox.Text) Then
                MsgBox("CNPJ Inválido!", MsgBoxStyle.Exclamation)
                cnpjConvenioTextBox.Focus()
                Exit Sub
            End If
        End If

        convenioAtual = AlimentaObjeto()
        Dim resultado As Boolean

        ' operacao was set by novoButton_Click or alterarButton_Click. On failure the form stays
        ' in editing state so the user can correct the data and retry.
        If operacao = EnumHelper.OperacaoNet.Novo Then
            resultado = New ConvenioBusiness().Insert(convenioAtual)
        Else
            resultado = New ConvenioBusiness().Update(convenioAtual)
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(EnumHelper.Botoes.Inicio)
        End If

    End Sub

    ''' <summary>
    ''' Builds a new Convenio from the current field values only, without reusing convenioAtual. Id,
    ''' for example, is converted from the code box text.
    ''' </summary>
    Private Function AlimentaObjeto() As Business.Convenio

        Dim registro As New Business.Convenio
        registro.Id = codigoTextBox.Text
        registro.IdContasEntidade = codigoEntidadeTextBox.Text
        registro.CodigoConvenio = codigoConvenioTextBox.Text
        registro.NomeConvenio = nomeConvenioTextBox.Text
        registro.CNPJConvenio = cnpjConvenioTextBox.Text
        registro.RazaoSocialConvenio = razaoSocialTextBox.Text
        registro.Leiaute = leiauteComboBox.Text

        If geraCreditoCheckBox.CheckState = CheckState.Checked Then
            registro.GeraCreditosBancarios = "1"
        Else
            registro.GeraCreditosBancarios = "0"
        End If

        Return registro

    End Function

    ''' <summary>
    ''' Dispara o evento de Click no excluir.
    ''' </summary>
    ''' <param name="sender">Instância que dispara o evento.</param>
    ''' <param name="e">Argumento do evento.</param>
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click

        If codigoTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The steps run in this order: confirm, check for links to workers, then delete. Answering
        ' No or finding any worker linked to this code stops before Delete is called.
        If MsgBox("Deseja realmente excluir esse resgistro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' CInt requires the code box to hold a number. The empty case was ruled out above.
        Dim count As Integer = New FuncionarioBusiness().VerificaVinculoConvenio(CInt(codigoTextBox.Text))
        If count > 0 Then
            MsgBox("O convênio não pode ser excluído." & vbNewLine & "Ele está sendo utilizado no Cadastro de Trabalhadores.", MsgBoxStyle.Information)
            Exit Sub
        End If

        convenioAtual = AlimentaObjeto()

        Dim resultado As Boolean = New ConvenioBusiness().Delete(convenioAtual)

        If Not resultado Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete the form moves to the last remaining record, or clears the fields when
            ' none is left.
            convenioAtual = New ConvenioBusiness().GetLast()
            If convenioAtual Is Nothing Then Utils.Limpar(Me.principalPanel, Nothing)
            Carregar(convenioAtual)
        End If

    End Sub

    ''' <summary>
    ''' Dispara o evento de Click no cancelar.
    ''' </summary>
    ''' <param name="sender">Instância que dispara o evento.</param>
    ''' <param name="e">Argumento do evento.</param>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        ' The list is re-read from storage so that edits which were never saved are dropped.
        convenioList = New ConvenioBusiness().List()

        If operacao = EnumHelper.OperacaoNet.Novo Then

            If convenioList.Count = 0 Then
                Utils.Limpar(Me.principalPanel, Nothing)
            Else
                Carregar(convenioList.Last)
            End If

        Else
            ' First throws InvalidOperationException if no stored record has the code currently
            ' shown.
            Carregar(convenioList.Where(Function(item) item.Id = Me.codigoTextBox.Text).First())

        End If

        Trava(EnumHelper.Botoes.Inicio)

    End Sub

    ''' <summary>
    ''' Dispara o evento de Click no pesquisar.
    ''' </summary>
    ''' <param name="sender">Instância que dispara o evento.</param>
    ''' <param name="e">Argumento do evento.</param>
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        Dim pesquisaConvenioForm As New PesquisaConvenioForm
        Dim dr As DialogResult = pesquisaConvenioForm.ShowDialog()

        ' The chosen code is read whatever DialogResult the dialog returned. Nothing means no
        ' record was picked, and the current record stays on screen.
        If Not pesquisaConvenioForm.codigo Is Nothing Then
            convenioAtual = New ConvenioBusiness().GetConvenio(pesquisaConvenioForm.codigo)
            Carregar(convenioAtual)
        End If
        pesquisaConvenioForm.Dispose()

    End Sub

    Private Sub codigoEntidadeTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles codigoEntidadeTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' The search dialog opens on Enter only while the agency field is empty, which is the
            ' case until an entity has been loaded. Focus moves to the agreement code on every
            ' Enter in either case.
            If agenciaTextBox.Text = "" Then

                Dim pesquisaContasEntidadeForm As New PesquisaContasEntidadeForm
                Dim dr As DialogResult = pesquisaContasEntidadeForm.ShowDialog()
                ' The bank box briefly holds the picked entity code, and CarregarEntidade
                ' overwrites or clears it.
                codigoBancoTextBox.Text = pesquisaContasEntidadeForm.codigo

                If Not pesquisaContasEntidadeForm.codigo Is Nothing Then
                    CarregarEntidade(pesquisaContasEntidadeForm.codigo)
                End If
                pesquisaContasEntidadeForm.Dispose()

            End If

        End If

        If e.KeyCode = Keys.Enter Then
            codigoConvenioTextBox.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Carrega dados da entidades apartir do código.
    ''' </summary>
    ''' <param name="codigo">Código da entidade.</param>
    Private Function CarregarEntidade(codigo As String) As ContasEntidade

        Dim entidade As ContasEntidade = New ContasEntidadeBusiness().GetContasEntidade(codigo)

        If Not entidade Is Nothing Then
            ' When this assignment changes the text, TextChanged calls this method once more with
            ' the entity's own Id.
            codigoEntidadeTextBox.Text = entidade.Id
            codigoBancoTextBox.Text = entidade.Banco
            descricaoTextBox.Text = entidade.NomeBanco
            agenciaTextBox.Text = entidade.Agencia
            operacaoTextBox.Text = entidade.Operacao
            contaTextBox.Text = entidade.Conta
            contaDVTextBox.Text = entidade.ContaDV
            AlimentaComboBox(codigoBancoTextBox.Text)
        Else
            codigoBancoTextBox.Clear()
            descricaoTextBox.Clear()
            agenciaTextBox.Clear()
            operacaoTextBox.Clear()
            contaTextBox.Clear()
            contaDVTextBox.Clear()
        End If

        Return entidade

    End Function

    Private Sub AlimentaComboBox(banco As String)
        ' Display and value members are set before DataSource so that the new list binds with
        ' them. SelectedIndex -1 leaves no layout chosen until the user or Carregar picks one.
        leiauteComboBox.DisplayMember = "Descricao"
        leiauteComboBox.ValueMember = "Codigo"
        leiauteComboBox.DataSource = New ConvenioBusiness().AlimentaLeiaute(banco)
        leiauteComboBox.SelectedIndex = -1
    End Sub

    Private Sub codigoConvenioTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codigoConvenioTextBox.KeyPress

    End Sub

    'Valida cnpj para aceitar numéros.
    Private Sub cnpjConvenioTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cnpjConvenioTextBox.KeyPress

        ' The key's character code is passed to Utils.SoNumeros. A result of 0 marks the key as
        ' rejected, and Handled stops the character from reaching the box.
        Dim msg As Short = CShort(Asc(e.KeyChar))
        msg = Utils.SoNumeros(msg, "")

        If msg = 0 Then
            e.Handled = True
        End If

    End Sub

    'Valida código da entidade para aceitar numéros.
    Private Sub codigoEntidadeTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codigoEntidadeTextBox.KeyPress

        ' The same filter as the CNPJ box, so the entity code only receives the keys that
        ' Utils.SoNumeros lets through.
        Dim msg As Short = CShort(Asc(e.KeyChar))
        msg = Utils.SoNumeros(msg, "")

        If msg = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub codigoEntidadeTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles codigoEntidadeTextBox.TextChanged
        ' Runs a lookup on every change of the entity code, including each keystroke and each
        ' assignment from Carregar or Limpar.
        CarregarEntidade(codigoEntidadeTextBox.Text)
    End Sub

    Private Sub codigoConvenioTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles codigoConvenioTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter moves through the fields in this order: entity code, agreement code, name,
            ' CNPJ, company name, layout, and then the save button.
            Me.nomeConvenioTextBox.Focus()
        End If

    End Sub

    Private Sub nomeConvenioTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles nomeConvenioTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.cnpjConvenioTextBox.Focus()
        End If

    End Sub

    Private Sub cnpjConvenioTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cnpjConvenioTextBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.razaoSocialTextBox.Focus()
        End If

    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' Needs no current record. A Nothing result leaves the screen unchanged through Carregar.
        Dim registro As Business.Convenio = New ConvenioBusiness().GetFirst()
        Carregar(registro)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click

        If codigoTextBox.Text = "" Then
            Exit Sub
        End If

        ' Moves relative to the code on screen. A Nothing result, such as at the first record,
        ' leaves the current record shown.
        Dim registro As Business.Convenio = New ConvenioBusiness().GetPrevious(CInt(codigoTextBox.Text))

        If Not registro Is Nothing Then
            Me.Carregar(registro)
        End If

    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click

        If codigoTextBox.Text = "" Then
            Exit Sub
        End If

        ' A Nothing result, such as at the last record, keeps the current record on screen.
        Dim registro As Business.Convenio = New ConvenioBusiness().GetNext(CInt(codigoTextBox.Text))

        If Not registro Is Nothing Then
            Me.Carregar(registro)
        End If

    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click

        Dim registro As Business.Convenio = New ConvenioBusiness().GetLast()
        Carregar(registro)

    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click

        ' Loads the report template from a fixed file path and clears its own database
        ' connections. It then registers the firm and every agreement under the names "firma" and
        ' "convenio", which must match the template's data sources. The report must be compiled
        ' before Show.
        Dim rptConvenio As New Stimulsoft.Report.StiReport
        Dim firma As Business.Firma = New FirmaBusiness().GetFirma()
        convenioList = New ConvenioBusiness().List()
        rptConvenio.Load("C:\SyveLio\Folha_Net\relatorios\" & "relatorio_Convenio.mrt")
        rptConvenio.Dictionary.Databases.Clear()
        rptConvenio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        rptConvenio.RegData("firma", firma)
        rptConvenio.RegData("convenio", convenioList)
        rptConvenio.Compile()
        rptConvenio.Show()

    End Sub

    Private Sub ConvenioForm_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        ' Focus is set again here because a control cannot take focus before its form is visible,
        ' so the same calls in Load may not take effect.
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()

    End Sub
#End Region

    Private Sub leiauteComboBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles leiauteComboBox.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' The toolstrip needs focus first so that Select can highlight a button inside it,
            ' leaving Enter on the layout field ready to save.
            Me.botoesToolStrip.Focus()
            Me.salvarButton.Select()
        End If

    End Sub

    Private Sub razaoSocialTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles razaoSocialTextBox.KeyDown

        ' Enter on the company name moves to the layout list, which is the last field before
        ' saving.
        If e.KeyCode = Keys.Enter Then
            Me.leiauteComboBox.Focus()
        End If


    End Sub
End Class

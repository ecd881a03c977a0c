Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Edits training responsible records (name, CPF, nationality, type, CBO code and formation) with
''' toolbar navigation. Each database call creates a fresh ResponsavelTreinamentoBusiness.
''' </summary>
Public Class ResponsavelTreinamentoForm

#Region "Atributos"
    ''' <summary>
    ''' Holds Novo or Alteracao; it picks Insert or Update in salvarButton_Click and decides which
    ''' record cancelarButton_Click reloads.
    ''' </summary>
    Dim operacao As OperacaoNet

#End Region

#Region "Métodos"

    Private Sub ResponsavelTreinamentoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA (o CREATE falha sem dano quando a tabela existe vazia).
        Dim negocio As New ResponsavelTreinamentoBusiness
        ' Runs before GetLast, which reads this table.
        If Not negocio.VerificaTabelaRespTreinamentos() Then negocio.CreateTableRespTreinamentos()

        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Given Nothing, it leaves the fields as they are, so stepping past either end keeps the
    ''' current record.
    ''' </summary>
    Private Sub Carregar(ByVal registro As ResponsavelTreinamento)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            nomeTextBox.Text = registro.Nome
            cpfTextBox.Text = registro.CPF
            ' Nacionalidade e Tipo são gravados como "1"/"2", o número que abre o item.
            nacionalidadeComboBox.SelectedIndex = If(Val(registro.Nacionalidade) >= 1 And Val(registro.Nacionalidade) <= 2, Val(registro.Nacionalidade) - 1, -1)
            tipoComboBox.SelectedIndex = If(Val(registro.Tipo) >= 1 And Val(registro.Tipo) <= 2, Val(registro.Tipo) - 1, -1)
            cboTextBox.Text = registro.CBO
            formacaoTextBox.Text = registro.Formacao
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    ''' <summary>
    ''' Reverses the mapping in Carregar: index 0 saves 1 and index 1 saves 2. An empty selection
    ''' would save 0, but salvarButton_Click blocks that case first.
    ''' </summary>
    Private Function AlimentaObjeto() As ResponsavelTreinamento
        Dim registro As New ResponsavelTreinamento
        ' Val gives 0 for an empty code box.
        registro.ID = Val(codigoTextBox.Text)
        registro.Nome = nomeTextBox.Text
        registro.CPF = cpfTextBox.Text
        registro.Nacionalidade = nacionalidadeComboBox.SelectedIndex + 1
        registro.Tipo = tipoComboBox.SelectedIndex + 1
        registro.CBO = cboTextBox.Text
        registro.Formacao = formacaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New ResponsavelTreinamentoBusiness).GeraCodigo, 0) + 1
        nomeTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            nomeTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatorio em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
        ElseIf nacionalidadeComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Nacionalidade obrigatorio em branco!", MsgBoxStyle.Information)
            nacionalidadeComboBox.Focus()
        ElseIf cpfTextBox.Text = "" And nacionalidadeComboBox.SelectedIndex = 0 Then
            ' O CPF só é exigido do profissional brasileiro.
            MsgBox("Campo CPF obrigatorio em branco!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
        ElseIf cpfTextBox.Text <> "" AndAlso Not Utils.ValidaCPF(cpfTextBox.Text) Then
            MsgBox("Campo CPF inválido!", MsgBoxStyle.Information)
            cpfTextBox.Focus()
        ElseIf tipoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Tipo obrigatorio em branco!", MsgBoxStyle.Information)
            tipoComboBox.Focus()
        ElseIf cboDescricaoTextBox.Text = "" Then
            MsgBox("Campo CBO obrigatorio em branco!", MsgBoxStyle.Information)
            cboTextBox.Focus()
        ElseIf formacaoTextBox.Text = "" Then
            MsgBox("Campo Formação obrigatorio em branco!", MsgBoxStyle.Information)
            formacaoTextBox.Focus()
        Else
            Dim registro As ResponsavelTreinamento = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New ResponsavelTreinamentoBusiness).Insert(registro)
            Else
                resultado = (New ResponsavelTreinamentoBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                If operacao = OperacaoNet.Novo Then Carregar((New ResponsavelTreinamentoBusiness).GetLast)
                ' After an alteration the form keeps the values just saved without reloading them.
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Sends the whole record built from the fields to DeleteUpdate, not just the ID.
            If Not (New ResponsavelTreinamentoBusiness).DeleteUpdate(AlimentaObjeto()) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                ' If no records are left, Carregar does nothing and the cleared fields stay empty.
                Carregar((New ResponsavelTreinamentoBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As ResponsavelTreinamento
        If operacao = OperacaoNet.Novo Then
            ' A new record was never saved, so cancelling falls back to the last stored one.
            registro = (New ResponsavelTreinamentoBusiness).GetLast
        Else
            ' An alteration reloads the stored version by its code, discarding unsaved edits.
            registro = (New ResponsavelTreinamentoBusiness).GetResponsavelTreinamento(Val(codigoTextBox.Text))
        End If
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New ResponsavelTreinamentoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' An empty code skips the lookup; otherwise Val converts the shown code for the neighbour
        ' search.
        If codigoTextBox.Text <> "" Then Carregar((New ResponsavelTreinamentoBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New ResponsavelTreinamentoBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ResponsavelTreinamentoBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ResponsavelTreinamento.mrt")
        ' Clears the template's own connections so it reads only the data registered below, so the
        ' template must use the names Firma and ResponsavelTreinamento.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("ResponsavelTreinamento", (New ResponsavelTreinamentoBusiness).List)
        ' Compile runs before Show so the template's expressions bind to the registered data.
        report.Compile()
        report.Show()
    End Sub

    Private Sub cboTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTextBox.TextChanged
        ' Also fires when Carregar or Limpar sets the code, which fills the CBO name; an empty
        ' code clears it without a lookup.
        cboDescricaoTextBox.Text = If(cboTextBox.Text = "", "", (New CBOBusiness).GetSingle(cboTextBox.Text))
    End Sub

    Private Sub cboTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso cboTextBox.Text = "" Then
            Dim pesquisaForm As New PesquisaCBOForm
            pesquisaForm.ShowDialog()
            ' Appending "" turns a Nothing code from a cancelled search into an empty string.
            cboTextBox.Text = pesquisaForm.Codigo & ""
            pesquisaForm.Dispose()
        End If
        ' Enter always moves on to the formation field, whether or not the search dialog ran.
        If e.KeyCode = Keys.Enter Then formacaoTextBox.Focus()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cpfTextBox.KeyPress, cboTextBox.KeyPress
        ' Allows digits only, so ValidaCPF and the CBO lookup receive unformatted codes; a zero
        ' from SoNumeros rejects the key.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nomeTextBox.KeyDown, cpfTextBox.KeyDown, nacionalidadeComboBox.KeyDown, tipoComboBox.KeyDown
        ' Enter acts as Tab on these fields and combo boxes, moving forward in tab order and
        ' wrapping at the end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub formacaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles formacaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Formation is the last field, so Enter ends data entry on the Save button.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ResponsavelTreinamentoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The focus call in Load runs before the form is visible, so it is repeated here.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True when any instance of this form is open, including this one once it is shown.
        If Application.OpenForms.OfType(Of ResponsavelTreinamentoForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

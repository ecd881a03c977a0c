Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Form for one entity bank account record: browse it with first/previous/next/last and search,
''' create, edit, delete and print the list. Utils.Trava switches the toolbar and the principalFrame
''' between browse (Botoes.Inicio) and edit (Botoes.Editar). The operacao field carries the
''' new-or-edit choice from the Novo or Alterar click to Salvar and Cancelar.
''' </summary>
Public Class ContasEntidadeForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo by novoButton and to Alteracao by alterarButton. Salvar inserts only when it is
    ''' Novo and updates otherwise, and Cancelar rereads the stored record only when it is not Novo.
    ''' </summary>
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    Private Sub ContasEntidadeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area. For example, (1920 − 800) / 2 =
        ' 560 for the left edge, and the Double is converted implicitly to Integer.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' The check also fails for an empty table; the create then fails harmlessly.
        If Not (New ContasEntidadeBusiness).VerificaTabelaContasEntidade Then Call (New ContasEntidadeBusiness).CreateTableContasEntidade()

        ' Opens on the last record. With no rows, GetLast gives Nothing and Carregar clears the
        ' boxes.
        Carregar((New ContasEntidadeBusiness).GetLast)

        ' Starts in browse state with the Novo button selected.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Only the five stored fields are set. Setting codBancoTextBox raises TextChanged, which fills
    ''' the agency, bank and bank-name boxes from the lookup, so these never come from the record
    ''' itself.
    ''' </summary>
    Private Sub Carregar(ByVal registro As ContasEntidade)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Id
            codBancoTextBox.Text = registro.CodBanco
            operacaoTextBox.Text = registro.Operacao
            contaTextBox.Text = registro.Conta
            contaDVTextBox.Text = registro.ContaDV
        Else
            ' Clearing codBancoTextBox also empties the lookup boxes through TextChanged.
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    ''' <summary>
    ''' The lookup boxes are not cleared here. They follow codBancoTextBox.
    ''' </summary>
    Private Sub Limpar()
        codigoTextBox.Clear()
        codBancoTextBox.Clear()
        operacaoTextBox.Clear()
        contaTextBox.Clear()
        contaDVTextBox.Clear()
    End Sub

    ''' <summary>
    ''' Builds the entity from all eight boxes, including the lookup-filled ones. After Novo, Id
    ''' holds the predicted code shown in codigoTextBox.
    ''' </summary>
    Private Function AlimentaObjeto() As ContasEntidade
        Dim registro As New ContasEntidade
        registro.Id = codigoTextBox.Text
        registro.CodBanco = codBancoTextBox.Text
        registro.Banco = bancoTextBox.Text
        registro.NomeBanco = nomeBancoTextBox.Text
        registro.Agencia = agenciaTextBox.Text
        registro.Operacao = operacaoTextBox.Text
        registro.Conta = contaTextBox.Text
        registro.ContaDV = contaDVTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' The ID is an identity column: this shows the code the database will give.
        Dim ultimo As Integer? = (New ContasEntidadeBusiness).GeraCodigo
        ' With no rows GeraCodigo gives Nothing, so the code shown is 1. With a last code of 7 it
        ' shows 8.
        codigoTextBox.Text = If(ultimo, 0) + 1
        codBancoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty code means no record is loaded, for example after deleting the last row.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        codBancoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' codBancoTextBox holds the agency code, which is why the message names Agência.
        If codBancoTextBox.Text = "" Then
            MsgBox("Campo Agência obrigatório em branco!", MsgBoxStyle.Information)
            codBancoTextBox.Focus()
            Exit Sub
        End If
        ' The bank is filled only by the agency lookup, so an empty one means an unknown agency.
        If bancoTextBox.Text = "" Then
            MsgBox("Campo Agência inválido!", MsgBoxStyle.Information)
            codBancoTextBox.Focus()
            Exit Sub
        End If
        If contaTextBox.Text = "" Then
            MsgBox("Campo Conta obrigatório em branco!", MsgBoxStyle.Information)
            contaTextBox.Focus()
            Exit Sub
        End If
        If contaDVTextBox.Text = "" Then
            MsgBox("Campo DV obrigatório em branco!", MsgBoxStyle.Information)
            contaDVTextBox.Focus()
            Exit Sub
        End If

        Dim resultado As Boolean
        ' Any operacao other than Novo, including Alteracao, goes to Update.
        If operacao = OperacaoNet.Novo Then
            resultado = (New ContasEntidadeBusiness).Insert(AlimentaObjeto())
        Else
            resultado = (New ContasEntidadeBusiness).Update(AlimentaObjeto())
        End If

        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' After an insert, GetLast shows the stored row. After an update, the edited values
            ' are already on screen and nothing is reloaded.
            If operacao = OperacaoNet.Novo Then Carregar((New ContasEntidadeBusiness).GetLast)
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only a Yes answer goes on to the delete.
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If Not (New ContasEntidadeBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete, the form moves to the last record and not to a neighbour. With no
            ' rows left, the boxes are cleared.
            Carregar((New ContasEntidadeBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As ContasEntidade = Nothing
        ' In Alteracao, the edits are discarded by rereading the stored row by code. For Novo, an
        ' empty code or a code no longer found, If falls back to the last record.
        If operacao <> OperacaoNet.Novo And codigoTextBox.Text <> "" Then registro = (New ContasEntidadeBusiness).GetContasEntidade(codigoTextBox.Text)
        Carregar(If(registro, (New ContasEntidadeBusiness).GetLast))
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New ContasEntidadeBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' When GetPrevious gives Nothing, such as at the first record, the form stays where it is.
        ' GetNext below works the same way.
        Dim registro As ContasEntidade = (New ContasEntidadeBusiness).GetPrevious(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As ContasEntidade = (New ContasEntidadeBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ContasEntidadeBusiness).GetLast)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaContasEntidadeForm
        pesquisa.ShowDialog()
        ' The search form's codigo stays Nothing when it is closed without a choice. The form is
        ' disposed only after that value is read.
        If pesquisa.codigo IsNot Nothing Then Carregar((New ContasEntidadeBusiness).GetContasEntidade(pesquisa.codigo))
        pesquisa.Dispose()
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ContasEntidade.mrt")
        ' The report's own connections are removed, so it uses only the data registered through
        ' RegData. Compile must come after the registration and before Show.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("ContasEntidade", (New ContasEntidadeBusiness).List)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub codBancoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codBancoTextBox.TextChanged
        ' The agency's number and bank follow the typed agency code.
        Dim agencia As Agencia = If(codBancoTextBox.Text = "", Nothing, (New AgenciaBusiness).GetBuscaCodigoAgencia(codBancoTextBox.Text))
        agenciaTextBox.Text = If(agencia Is Nothing, "", agencia.Agencia)
        bancoTextBox.Text = If(agencia Is Nothing, "", agencia.Banco)
        ' GetSingle takes the bank number from the agency and returns the name that goes into
        ' nomeBancoTextBox.
        nomeBancoTextBox.Text = If(agencia Is Nothing, "", (New ContasEntidadeBusiness).GetSingle(agencia.Banco))
    End Sub

    Private Sub Numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codBancoTextBox.KeyPress, operacaoTextBox.KeyPress, contaTextBox.KeyPress
        ' Utils.SoNumeros returns 0 for a rejected key, and Handled = True drops that character.
        ' contaDVTextBox is not filtered here.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub codBancoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codBancoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty agency opens the agency search.
            If codBancoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaAgenciaForm
                pesquisa.ShowDialog()
                If pesquisa.codigo IsNot Nothing Then codBancoTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
            operacaoTextBox.Focus()
        End If
    End Sub

    Private Sub Campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles operacaoTextBox.KeyDown, contaTextBox.KeyDown
        ' Enter moves to the next tab stop, forward, including nested controls and wrapping at the
        ' end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub contaDVTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles contaDVTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the DV box ends entry by selecting the Salvar button.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ContasEntidadeForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus step of Load once the form is displayed.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True if any ContasEntidadeForm is open, including this one once shown.
        Return Application.OpenForms.OfType(Of ContasEntidadeForm).Any
    End Function
#End Region
End Class

Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class DepartamentoForm

#Region "Atributos"
    ''' <summary>
    ''' Set to Novo or Alteracao by the toolbar. Trava uses it to lock the code, and salvarButton
    ''' uses it to choose between checking and inserting, or updating.
    ''' </summary>
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Opens on the record GetLast returns, or on empty fields when it returns Nothing, in the
    ''' browsing state.
    ''' </summary>
    Private Sub DepartamentoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Pega o ultimo
        Carregar((New DepartamentoBusiness).GetLast)

        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty period is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As Departamento)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Departamento
            descricaoTextBox.Text = registro.Descricao
            ' Setting the section fires secaoTextBox_TextChanged, which fills the section
            ' description; Carregar never sets that description directly.
            secaoTextBox.Text = registro.Secao
        Else
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' Utils.Trava sets the toolbar and frame for the state; the code box is then adjusted
        ' after it, so this step has the final say on the code box.
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' The code is the key of Update and Delete, so it is locked while a record is altered.
        If estado = Botoes.Editar And operacao = OperacaoNet.Alteracao Then
            codigoTextBox.ReadOnly = True
            codigoTextBox.BackColor = SystemColors.ControlLight
        Else
            codigoTextBox.ReadOnly = False
            codigoTextBox.BackColor = Color.White
        End If
    End Sub

    Private Sub Limpar()
        ' Clearing the section fires its TextChanged, which also clears the description. The
        ' explicit clear below leaves the description empty in either case.
        codigoTextBox.Clear()
        descricaoTextBox.Clear()
        secaoTextBox.Clear()
        secaoDescricaoTextBox.Clear()
    End Sub

    ''' <summary>
    ''' SecaoDescricao is taken from the box filled by the section lookup. The code is assigned as
    ''' text and converted to the property's type.
    ''' </summary>
    Private Function AlimentaObjeto() As Departamento
        Dim registro As New Departamento
        registro.Departamento = codigoTextBox.Text
        registro.Descricao = descricaoTextBox.Text
        registro.Secao = secaoTextBox.Text
        registro.SecaoDescricao = secaoDescricaoTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        ' Limpar runs after Trava, so the cleared fields are already editable when the suggested
        ' code is written.
        Limpar()
        ' GeraCodigo gives the highest code in use, Nothing for an empty period.
        Dim ultimo As Integer? = (New DepartamentoBusiness).GeraCodigo
        ' For example, a highest code of 12 gives 13, and an empty period gives 0 + 1 = 1. The
        ' user may overwrite the suggestion.
        codigoTextBox.Text = If(ultimo, 0) + 1
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Only the code is checked, so any record loaded by Carregar can be altered.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        ' The checks run in field order; the first failure focuses its field and stops the save.
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If
        If secaoTextBox.Text = "" Then
            MsgBox("Campo Seção obrigatório em branco!", MsgBoxStyle.Information)
            secaoTextBox.Focus()
            Exit Sub
        End If
        ' The description is filled only by the section lookup, so an empty one means an unknown section.
        If secaoDescricaoTextBox.Text = "" Then
            MsgBox("Campo Seção inválido!", MsgBoxStyle.Information)
            secaoTextBox.Focus()
            Exit Sub
        End If

        Dim registro As Departamento = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' Only new records check the code, because the suggested one may have been
            ' overwritten. An alteration keeps the locked code.
            If (New DepartamentoBusiness).VerificaCodigo(CInt(codigoTextBox.Text)) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New DepartamentoBusiness).Insert(registro)
        Else
            resultado = (New DepartamentoBusiness).Update(registro)
        End If

        ' On success the form only returns to browsing, because the fields already show what was
        ' saved.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Delete receives the record built from the fields, with the code taken from the screen.
        If Not (New DepartamentoBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete the form shows the last record, or empty fields if none remain.
            Carregar((New DepartamentoBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new code may not exist yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New DepartamentoBusiness).GetLast)
        Else
            ' An alteration reloads the stored record by code, which drops unsaved edits.
            Carregar((New DepartamentoBusiness).GetDepartamento(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New DepartamentoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Moves by code from the one shown. A Nothing result at either end leaves the record on
        ' screen.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Departamento = (New DepartamentoBusiness).GetPrevious(codigoTextBox.Text)
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        ' Moves by code from the one shown. A Nothing result at either end leaves the record on
        ' screen.
        Dim registro As Departamento = (New DepartamentoBusiness).GetNext(codigoTextBox.Text)
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New DepartamentoBusiness).GetLast)
    End Sub

    Private Sub secaoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles secaoTextBox.TextChanged
        ' The section description follows the typed code.
        If secaoTextBox.Text = "" Then
            secaoDescricaoTextBox.Clear()
        Else
            ' Runs on each keystroke, so every partial code is looked up in turn, e.g. 1 and then
            ' 12.
            secaoDescricaoTextBox.Text = (New SecaoBusiness).GetSingle(secaoTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' The code and section boxes share this numeric filter; a 0 from SoNumeros cancels the key.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, secaoTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        ' Enter walks from the code to the description, then to the section, and from there to
        ' Salvar.
        If e.KeyCode = Keys.Enter Then descricaoTextBox.Focus()
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then secaoTextBox.Focus()
    End Sub

    Private Sub secaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles secaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty section opens the section search.
            If secaoTextBox.Text = "" Then
                Dim pesquisa As New PesquisaSecaoForm
                pesquisa.ShowDialog()
                ' A cancelled search leaves codigo as Nothing and the section unchanged. In either
                ' case Enter then selects Salvar without pressing it.
                If pesquisa.codigo IsNot Nothing Then secaoTextBox.Text = pesquisa.codigo
                pesquisa.Dispose()
            End If
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        ' Prints every department from List, together with the firm and the user, using only the
        ' data registered here.
        Dim lista As List(Of Departamento) = (New DepartamentoBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Departamento.mrt")
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("Departamento", lista)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub DepartamentoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus set in Load once the form is visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of DepartamentoForm).Any
    End Function
#End Region
End Class

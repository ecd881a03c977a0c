Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

Public Class RHResponsavelForm

#Region "Atributos"
    ''' <summary>
    ''' Holds the mode from the last Novo or Alterar click; Trava, salvar and cancelar read it, and
    ''' it is not reset when a save or cancel ends the edit.
    ''' </summary>
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    Private Sub RHResponsavelForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Both halves are Doubles from "/" and are rounded to even when narrowed to Integer, so a
        ' 1366-wide area and an 801-wide form put the left edge at 282.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' Pega o ultimo
        Carregar((New RHResponsavelBusiness).GetLast)

        ' Called with Inicio, so the else branch in Trava leaves the code box editable while
        ' browsing.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty table is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As RHResponsavel)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.Codigo
            descricaoTextBox.Text = registro.Descricao
            responsavelTextBox.Text = registro.Responsavel
        Else
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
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
        codigoTextBox.Clear()
        descricaoTextBox.Clear()
        responsavelTextBox.Clear()
    End Sub

    ''' <summary>
    ''' Used by save and delete, so both act on the values currently in the boxes, not on the record
    ''' last loaded.
    ''' </summary>
    Private Function AlimentaObjeto() As RHResponsavel
        Dim registro As New RHResponsavel
        ' An empty box gives 0 from Val, and text such as "42" gives 42.
        registro.Codigo = Val(codigoTextBox.Text)
        registro.Descricao = descricaoTextBox.Text
        registro.Responsavel = responsavelTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' Trava reads operacao, so the mode must be set before it is called.
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' GeraCodigo gives the highest code in use, Nothing for an empty table.
        Dim ultimo As Integer? = (New RHResponsavelBusiness).GeraCodigo
        ' A highest code of 12 puts 13 in the box; with Nothing, If falls back to 0 and the first
        ' code is 1.
        codigoTextBox.Text = If(ultimo, 0) + 1
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Carregar clears the fields when there is no record, so an empty code here means nothing
        ' is loaded to alter.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' With Alteracao set first, the following Trava call makes the code box read-only.
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Code is checked before description; the first empty one gets focus and nothing is saved.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Nome obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If

        Dim registro As RHResponsavel = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' A count above zero from VerificaCodigo means the code is taken; this check runs only
            ' for Novo, since in Alteracao the locked code still names the loaded record.
            If (New RHResponsavelBusiness).VerificaCodigo(registro.Codigo) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New RHResponsavelBusiness).Insert(registro)
        Else
            resultado = (New RHResponsavelBusiness).Update(registro)
        End If

        ' A failed save leaves the form in edit mode with the typed values in place.
        If Not resultado Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            ' The saved values stay on screen; nothing is reread from RHResponsavelBusiness.
            Trava(Botoes.Inicio)
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If Not (New RHResponsavelBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' Shows the last remaining record, or clears the fields when none is left.
            Carregar((New RHResponsavelBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new code may not exist yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New RHResponsavelBusiness).GetLast)
        Else
            ' Rereads the stored record for the code on screen, throwing away typed changes; a
            ' Nothing result clears the fields through Carregar.
            Carregar((New RHResponsavelBusiness).GetRHResponsavel(CInt(codigoTextBox.Text)))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click
        Dim pesquisa As New PesquisaRHResponsavelForm
        pesquisa.ShowDialog()
        ' Only codigo decides whether a record is loaded; the dialog result is not checked.
        If pesquisa.codigo IsNot Nothing AndAlso pesquisa.codigo.ToString <> "" Then
            Carregar((New RHResponsavelBusiness).GetRHResponsavel(CInt(pesquisa.codigo)))
        End If
        ' ShowDialog hides the form on close without disposing it, hence the explicit Dispose
        ' after codigo is read.
        pesquisa.Dispose()
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New RHResponsavelBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As RHResponsavel = (New RHResponsavelBusiness).GetPrevious(codigoTextBox.Text)
        ' Without this check a Nothing at the first record would clear the fields through
        ' Carregar; instead the current record stays.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As RHResponsavel = (New RHResponsavelBusiness).GetNext(codigoTextBox.Text)
        ' At the last record the Nothing from GetNext is ignored and the current record stays on
        ' screen.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New RHResponsavelBusiness).GetLast)
    End Sub

    Private Sub codigoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        ' SoNumeros returning 0 marks the key as rejected, and Handled keeps the character out of
        ' the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then descricaoTextBox.Focus()
    End Sub

    Private Sub descricaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descricaoTextBox.KeyDown
        ' Enter moves on from description to responsible, and from there to the save button.
        If e.KeyCode = Keys.Enter Then responsavelTextBox.Focus()
    End Sub

    Private Sub responsavelTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles responsavelTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        ' The report receives the full list, not only the record on screen, along with the Firma
        ' record and the user name for its "usuario" variable.
        Dim lista As List(Of RHResponsavel) = (New RHResponsavelBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_RHResponsavel.mrt")
        ' Dropping the template's stored connections leaves only the objects registered next as
        ' data; "Firma" and "RHResponsavel" have to match the template's data source names.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("RHResponsavel", lista)
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub RHResponsavelForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus requests made in Load, before the form is visible, do not take effect, so they are
        ' repeated here.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        ' With no As clause, the Boolean from Any is returned typed as Object.
        Return Application.OpenForms.OfType(Of RHResponsavelForm).Any
    End Function
#End Region
End Class

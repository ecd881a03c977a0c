Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' Maintains the Horario work-schedule table through HorarioBusiness, one record at a time. Records
''' are identified by the number in codigoTextBox, which drives navigation, reloads, duplicate
''' checks, Update and Delete.
''' </summary>
Public Class HorarioForm

#Region "Atributos"
    ''' <summary>
    ''' Set only by the Novo and Alterar buttons. Trava uses it to lock the code, salvarButton_Click
    ''' uses it to choose between Insert and Update, and cancelarButton_Click uses it to choose what
    ''' to reload.
    ''' </summary>
    Dim operacao As OperacaoNet
#End Region

#Region "Métodos"

    Private Sub HorarioForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centres the form on the primary screen's working area; for example, a 1366-wide area and
        ' an 800-wide form give X = 283.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' The table is created on first use; an existing table leaves this without effect.
        Dim negocio As New HorarioBusiness
        negocio.CriaTabela()

        ' Pega o ultimo
        Carregar(negocio.GetLast)

        ' The form opens in browse state, so a record can only change after Novo or Alterar.
        Trava(Botoes.Inicio)
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' Nothing clears the fields, which is how an empty table is shown.
    ''' </summary>
    Private Sub Carregar(ByVal registro As Horario)
        ' Fills every field from the record, so values left from the previously shown record never
        ' remain.
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            descricaoTextBox.Text = registro.Descricao
            entradaTextBox.Text = registro.Entrada
            saidaTextBox.Text = registro.Saida
            duracaoTextBox.Text = registro.Duracao
            flexivelCheckBox.Checked = registro.Flexivel
            ' TipoIntervalo 1 or 2 is the position in the list plus one.
            If Val(registro.TipoIntervalo) >= 1 And Val(registro.TipoIntervalo) <= 2 Then
                tipoIntervaloComboBox.SelectedIndex = Val(registro.TipoIntervalo) - 1
            Else
                ' Any other value, including 0 or empty, leaves no selection, and AlimentaObjeto
                ' then leaves TipoIntervalo unset.
                tipoIntervaloComboBox.SelectedIndex = -1
            End If
            inicioIntervaloTextBox.Text = registro.InicioIntervalo
            fimIntervaloTextBox.Text = registro.FimIntervalo
            duracaoIntervaloTextBox.Text = registro.DuracaoIntervalo
        Else
            Limpar()
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        ' Utils.Trava receives the toolbar and the field frame for the requested state; the code
        ' box is handled separately afterwards because its lock depends on operacao as well.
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
        ' Every field in principalPanel is emptied, including the code, which is why the
        ' navigation buttons do nothing afterwards.
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the record from the screen as typed, for both saving and deleting, so the code box
    ''' decides which row Update and Delete act on.
    ''' </summary>
    Private Function AlimentaObjeto() As Horario
        Dim registro As New Horario
        registro.ID = codigoTextBox.Text
        registro.Descricao = descricaoTextBox.Text
        registro.Entrada = entradaTextBox.Text
        registro.Saida = saidaTextBox.Text
        registro.Duracao = duracaoTextBox.Text
        registro.Flexivel = flexivelCheckBox.Checked
        If tipoIntervaloComboBox.SelectedIndex >= 0 Then
            ' This is the inverse of Carregar: index 0 becomes type 1 and index 1 becomes type 2,
            ' and no selection leaves both type properties at their defaults.
            registro.TipoIntervalo = tipoIntervaloComboBox.SelectedIndex + 1
            registro.TipoDescricao = tipoIntervaloComboBox.Text
        End If
        registro.InicioIntervalo = inicioIntervaloTextBox.Text
        registro.FimIntervalo = fimIntervaloTextBox.Text
        ' Empty durations are stored as NULL, not as an empty text in an INT column.
        If duracaoIntervaloTextBox.Text <> "" Then registro.DuracaoIntervalo = duracaoIntervaloTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' GeraCodigo gives the highest code in use (deleted ones too), Nothing for an empty table.
        Dim ultimo As Integer? = (New HorarioBusiness).GeraCodigo
        ' If the highest code in use is 7, the new record is offered 8; on an empty table it is
        ' offered 1. The box stays editable, so the user may type another code, which the save
        ' then checks for duplicates.
        codigoTextBox.Text = If(ultimo, 0) + 1
        codigoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' Only a non-empty code is required; the database is not consulted until the save.
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        operacao = OperacaoNet.Alteracao
        Trava(Botoes.Editar)
        descricaoTextBox.Focus()
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The required fields are checked in screen order, and the first blank one stops the save
        ' and receives focus.
        If codigoTextBox.Text = "" Then
            MsgBox("Campo Código obrigatório em branco!", MsgBoxStyle.Information)
            codigoTextBox.Focus()
            Exit Sub
        End If
        If descricaoTextBox.Text = "" Then
            MsgBox("Campo Descrição obrigatório em branco!", MsgBoxStyle.Information)
            descricaoTextBox.Focus()
            Exit Sub
        End If
        If entradaTextBox.Text = "" Then
            MsgBox("Campo Entrada obrigatório em branco!", MsgBoxStyle.Information)
            entradaTextBox.Focus()
            Exit Sub
        End If
        If saidaTextBox.Text = "" Then
            MsgBox("Campo Saída obrigatório em branco!", MsgBoxStyle.Information)
            saidaTextBox.Focus()
            Exit Sub
        End If
        If duracaoTextBox.Text = "" Then
            MsgBox("Campo Duração obrigatório em branco!", MsgBoxStyle.Information)
            duracaoTextBox.Focus()
            Exit Sub
        End If
        ' Every hour box must hold a time from 00:00 to 23:59 (or be blank, for the break).
        For Each hora As TextBox In {entradaTextBox, saidaTextBox, inicioIntervaloTextBox, fimIntervaloTextBox}
            ' FormatTime may rewrite the box, so this check must run before AlimentaObjeto reads
            ' the times at the next step.
            If Not Utils.FormatTime(hora) Then
                MsgBox("Formato inválido! Use 4 Números. Exemplo (12:30)", MsgBoxStyle.Information)
                hora.Focus()
                Exit Sub
            End If
        Next

        Dim registro As Horario = AlimentaObjeto()
        Dim resultado As Boolean
        If operacao = OperacaoNet.Novo Then
            ' The duplicate check applies only to new records; an alteration relies on the locked
            ' code to target its own row.
            If (New HorarioBusiness).Count(CInt(codigoTextBox.Text)) > 0 Then
                MsgBox("Código já existente!", MsgBoxStyle.Information)
                codigoTextBox.Focus()
                Exit Sub
            End If
            resultado = (New HorarioBusiness).Insert(registro)
        Else
            resultado = (New HorarioBusiness).Update(registro)
        End If

        ' After a failure the form stays in edit state, so the user can correct the fields and
        ' save again.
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

        ' The record to delete is built from the fields currently on screen.
        If Not (New HorarioBusiness).Delete(AlimentaObjeto()) Then
            MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
        Else
            ' After a delete the last record is shown, or empty fields when the table has become
            ' empty.
            Carregar((New HorarioBusiness).GetLast)
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A new code may not exist yet, so Novo falls back to the last record.
        If operacao = OperacaoNet.Novo Or codigoTextBox.Text = "" Then
            Carregar((New HorarioBusiness).GetLast)
        Else
            ' An alteration is discarded by reading the saved row back from the database by its
            ' code.
            Carregar((New HorarioBusiness).Get(codigoTextBox.Text))
        End If
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New HorarioBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' An empty code, as after an empty table or a delete of the last row, gives no point to
        ' move from.
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Horario = (New HorarioBusiness).GetPrevious(CInt(codigoTextBox.Text))
        ' At the start or end of the table the current record stays on screen instead of being
        ' cleared.
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text = "" Then Exit Sub
        Dim registro As Horario = (New HorarioBusiness).GetNext(CInt(codigoTextBox.Text))
        If registro IsNot Nothing Then Carregar(registro)
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New HorarioBusiness).GetLast)
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress, duracaoTextBox.KeyPress, duracaoIntervaloTextBox.KeyPress
        ' The numeric boxes accept only the keys that Utils.SoNumeros allows when given no extra
        ' characters.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub horas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles entradaTextBox.KeyPress, saidaTextBox.KeyPress, inicioIntervaloTextBox.KeyPress, fimIntervaloTextBox.KeyPress
        ' SoHora receives the text already typed, so whether a key is allowed can depend on its
        ' position in the time.
        If Utils.SoHora(Asc(e.KeyChar), CType(sender, TextBox).Text) = 0 Then e.Handled = True
    End Sub

    Private Sub horas_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles entradaTextBox.Validating, saidaTextBox.Validating, inicioIntervaloTextBox.Validating, fimIntervaloTextBox.Validating
        ' "1230" is written back as "12:30"; an invalid time only warns.
        If Not Utils.FormatTime(CType(sender, TextBox)) Then
            MsgBox("Formato inválido! Use 4 Números. Exemplo (12:30)", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown, descricaoTextBox.KeyDown, entradaTextBox.KeyDown, saidaTextBox.KeyDown, duracaoTextBox.KeyDown, flexivelCheckBox.KeyDown, tipoIntervaloComboBox.KeyDown, inicioIntervaloTextBox.KeyDown, fimIntervaloTextBox.KeyDown
        ' Enter moves on in tab order; Delete empties the interval type.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
        If e.KeyCode = Keys.Delete And sender Is tipoIntervaloComboBox Then tipoIntervaloComboBox.SelectedIndex = -1
    End Sub

    Private Sub duracaoIntervaloTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles duracaoIntervaloTextBox.KeyDown
        ' The interval duration is the last field, so Enter goes to the save button rather than
        ' the next control.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim relatorio As New StiReport
        Dim lista As List(Of Horario) = (New HorarioBusiness).List
        Dim firma As Business.Firma = New Business.FirmaBusiness().GetFirma()

        relatorio.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_Horario.mrt")
        ' The template's own database connections are cleared, so the report reads only the
        ' objects registered by RegData, under the names Firma and Horario.
        relatorio.Dictionary.Databases.Clear()
        relatorio.Dictionary.Variables("usuario").Value = Business.[Shared].Usuario
        relatorio.RegData("Firma", firma)
        relatorio.RegData("Horario", lista)
        ' The report is compiled after its data and variables are set and before it is shown.
        relatorio.Compile()
        relatorio.Show()
    End Sub

    Private Sub HorarioForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set again here because the form was not yet visible when Load set it.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    ''' <summary>
    ''' This also returns True for this form itself once it is open.
    ''' </summary>
    Public Function VerificaAbertura()
        Return Application.OpenForms.OfType(Of HorarioForm).Any
    End Function
#End Region
End Class

Imports Business
Imports EnumHelper
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Edits records that link a health service code to a health professional code for a date range. It
''' has a grid listing every responsible and toolbar navigation. Each database call creates a fresh
''' ResponsavelMonitoracaoBiologicaBusiness.
''' </summary>
Public Class ResponsavelMonitoracaoBiologicaForm

#Region "Atributos"
    ''' <summary>
    ''' novoButton sets this to Novo and alterarButton sets it to Alteracao. salvarButton reads it
    ''' to pick Insert or Update and to decide whether to run the duplicate check, Trava reads it to
    ''' lock the service code, and cancelarButton reads it to choose which record to reload.
    ''' </summary>
    Dim operacao As OperacaoNet

#End Region

#Region "Métodos"

    Private Sub ResponsavelMonitoracaoBiologicaForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        ' Centers the form on the primary screen's working area, which excludes the taskbar; for
        ' example, an 800-wide form on a 1920-wide area gets X = 560.
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA
        Dim negocio As New ResponsavelMonitoracaoBiologicaBusiness
        ' The table check must come first because GetLast and ListResponsavel below both query
        ' this table.
        If Not negocio.VerificaTabelaMonitoracaoBiologica() Then
            negocio.CreateTableMonitoracaoBiologica()
        End If

        Carregar(negocio.GetLast)
        CarregarGrid()
        ' Inicio puts the toolbar in browse state, so the fields stay locked until Novo or Alterar
        ' is pressed.
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub CarregarGrid()
        ' The grid is rebound with a fresh list after each successful save or delete, so it shows
        ' what is in the database.
        responsavelGridControl.DataSource = (New ResponsavelMonitoracaoBiologicaBusiness).ListResponsavel
        responsavelGridView.RefreshData()
    End Sub

    ''' <summary>
    ''' Does nothing when given Nothing, so an empty table, or navigation past the first or last
    ''' record, leaves the current fields in place.
    ''' </summary>
    Private Sub Carregar(ByVal registro As ResponsavelMonitoracaoBiologica)
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            ' Os nomes vêm do TextChanged dos códigos.
            servicoTextBox.Text = registro.IdServicoSaude
            profissionalTextBox.Text = registro.IdProfissionalSaude
            ' Written as dd/MM/yyyy, the same shape that datas_KeyPress builds, so CDate in
            ' AlimentaObjeto can read it back.
            dataInicioTextBox.Text = registro.DataInicio.ToString("dd/MM/yyyy")
            dataFimTextBox.Text = registro.DataFim
        End If
    End Sub

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
        ' O serviço identifica o registro na alteração (o Update grava pelo serviço e pelo ID).
        servicoTextBox.ReadOnly = (estado = Botoes.Editar And operacao = OperacaoNet.Alteracao)
        ' The grey background shows the user that the service code cannot be changed during an
        ' alteration.
        servicoTextBox.BackColor = If(servicoTextBox.ReadOnly, SystemColors.ControlLight, Color.White)
    End Sub

    Private Sub Limpar()
        ' Clears the panel's fields; emptying the code boxes also empties the names through the
        ' TextChanged handlers.
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    Private Function AlimentaObjeto() As ResponsavelMonitoracaoBiologica
        Dim registro As New ResponsavelMonitoracaoBiologica
        registro.ID = codigoTextBox.Text
        registro.IdServicoSaude = servicoTextBox.Text
        registro.NomeServicoSaude = servicoDescricaoTextBox.Text
        registro.IdProfissionalSaude = profissionalTextBox.Text
        registro.NomeProfissionalSaude = profissionalDescricaoTextBox.Text
        ' CDate is only reached after salvarButton_Click has checked this field with IsDate.
        registro.DataInicio = CDate(dataInicioTextBox.Text)
        registro.DataFim = dataFimTextBox.Text
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New ResponsavelMonitoracaoBiologicaBusiness).GeraCodigo, 0) + 1
        servicoTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            profissionalTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Validation checks the name boxes, not the codes, so a code with no matching service or
        ' professional leaves its name empty and is rejected here.
        If servicoDescricaoTextBox.Text = "" Then
            MsgBox("Campo Serviço de Saúde obrigatorio em branco!", MsgBoxStyle.Information)
            servicoTextBox.Focus()
        ElseIf profissionalDescricaoTextBox.Text = "" Then
            MsgBox("Campo Profissional de Saúde obrigatorio em branco!", MsgBoxStyle.Information)
            profissionalTextBox.Focus()
        ElseIf Not IsDate(dataInicioTextBox.Text) Then
            MsgBox("Campo Data Início obrigatorio em branco!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        ElseIf dataFimTextBox.Text <> "" And Not IsDate(dataFimTextBox.Text) Then
            MsgBox("Campo Data Fim inválido!", MsgBoxStyle.Information)
            dataFimTextBox.Focus()
        ElseIf operacao = OperacaoNet.Novo AndAlso (New ResponsavelMonitoracaoBiologicaBusiness).VerificaRegistro(servicoTextBox.Text, CDate(dataInicioTextBox.Text), dataFimTextBox.Text) > 0 Then
            MsgBox("Registro já existente!", MsgBoxStyle.Information)
            dataInicioTextBox.Focus()
        Else
            Dim registro As ResponsavelMonitoracaoBiologica = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New ResponsavelMonitoracaoBiologicaBusiness).Insert(registro)
            Else
                resultado = (New ResponsavelMonitoracaoBiologicaBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' O novo registro é o de maior ID.
                If operacao = OperacaoNet.Novo Then codigoTextBox.Text = (New ResponsavelMonitoracaoBiologicaBusiness).GeraCodigo
                CarregarGrid()
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            ' Answering No leaves the record untouched; only Yes goes on to delete.
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Only the ID and the two codes are filled in, since Delete is given nothing else.
            Dim registro As New ResponsavelMonitoracaoBiologica With {.ID = codigoTextBox.Text, .IdServicoSaude = servicoTextBox.Text, .IdProfissionalSaude = profissionalTextBox.Text}
            If Not (New ResponsavelMonitoracaoBiologicaBusiness).Delete(registro) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                ' Loads the last remaining record; if the table is now empty, Carregar does
                ' nothing and the fields stay blank.
                Carregar((New ResponsavelMonitoracaoBiologicaBusiness).GetLast)
                CarregarGrid()
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As ResponsavelMonitoracaoBiologica
        If operacao = OperacaoNet.Novo Then
            registro = (New ResponsavelMonitoracaoBiologicaBusiness).GetLast
        Else
            ' During an alteration the record is reloaded by the service code, which Trava kept
            ' read-only, so the user's unsaved edits are discarded.
            registro = (New ResponsavelMonitoracaoBiologicaBusiness).GetMonitoracaoBiologica(Val(servicoTextBox.Text))
        End If
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub responsavelGridView_RowCellClick(ByVal sender As Object, ByVal e As RowCellClickEventArgs) Handles responsavelGridView.RowCellClick
        ' Só navega pelo grid fora da edição.
        If salvarButton.Enabled Then Exit Sub
        ' Carregar below only runs when a row object comes back from the focused row.
        Dim linha As ResponsavelMonitoracaoBiologica = responsavelGridView.GetFocusedRow
        If linha IsNot Nothing Then Carregar(linha)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New ResponsavelMonitoracaoBiologicaBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' An empty code box skips the call; otherwise Val turns the shown code into a number for
        ' the neighbour lookup.
        If codigoTextBox.Text <> "" Then Carregar((New ResponsavelMonitoracaoBiologicaBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New ResponsavelMonitoracaoBiologicaBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New ResponsavelMonitoracaoBiologicaBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_ResponsavelMonitoracaoBiologica.mrt")
        ' Removing the template's own connections leaves only the data registered below, so the
        ' template must use the names Firma and ResponsavelMonitoracaoBiologica.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("ResponsavelMonitoracaoBiologica", (New ResponsavelMonitoracaoBiologicaBusiness).List)
        ' Compile runs before Show so the template's expressions bind to the registered data.
        report.Compile()
        report.Show()
    End Sub

    Private Sub servicoTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles servicoTextBox.TextChanged
        ' Also fires when Carregar or Limpar sets the code, which is how loaded records get their
        ' service name; an empty code clears the name without a lookup.
        servicoDescricaoTextBox.Text = If(servicoTextBox.Text = "", "", (New ServicoSaudeBusiness).GetSingle(servicoTextBox.Text))
    End Sub

    Private Sub profissionalTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles profissionalTextBox.TextChanged
        profissionalDescricaoTextBox.Text = If(profissionalTextBox.Text = "", "", (New ProfissionalSaudeBusiness).GetSingle(profissionalTextBox.Text))
    End Sub

    Private Sub profissionalTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles profissionalTextBox.KeyDown
        ' Enter com o código vazio abre a pesquisa.
        If e.KeyCode = Keys.Enter AndAlso profissionalTextBox.Text = "" Then
            Dim frm As New PesquisaProfissionalSaudeForm
            frm.ShowDialog()
            ' Appending "" turns a Nothing code from a cancelled search into an empty string.
            profissionalTextBox.Text = frm.codigo & ""
            frm.Dispose()
        End If
        ' Enter always moves on to the start date, whether or not the search dialog ran.
        If e.KeyCode = Keys.Enter Then dataInicioTextBox.Focus()
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles servicoTextBox.KeyPress, profissionalTextBox.KeyPress
        ' A zero from SoNumeros marks the key as rejected, and setting Handled stops it from
        ' reaching the box.
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub datas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicioTextBox.KeyPress, dataFimTextBox.KeyPress
        Dim caixa As TextBox = sender
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(caixa.Text) = 2) Or (Len(caixa.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            caixa.Text = caixa.Text & "/"
            ' Moves the caret past the end so the pending digit lands after the slash.
            caixa.SelectionStart = Len(caixa.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles servicoTextBox.KeyDown, dataInicioTextBox.KeyDown
        ' Enter acts as Tab here, moving forward in tab order and wrapping at the end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub dataFimTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dataFimTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The end date is the last field, so Enter ends data entry on the Save button.
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub ResponsavelMonitoracaoBiologicaForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the focus setting from Load, because it only takes effect once the form is
        ' visible.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' True when any instance of this form is in Application.OpenForms, including this one once
        ' it is shown.
        If Application.OpenForms.OfType(Of ResponsavelMonitoracaoBiologicaForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

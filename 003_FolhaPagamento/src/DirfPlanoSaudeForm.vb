' Keeps records that hold a CNPJ, an ANS registration, a company name and a related item, using
' one Windows form to load, browse, search, create, alter, delete and print them. Every read and
' write goes through DirfPlanoSaudeBusiness. Carregar copies a record into the controls and stores
' its key in ID. AlimentaObjeto reads the controls back into a new object that carries that same
' ID. The operacao field is set by the Novo and Alterar buttons; it decides whether Salvar inserts
' or updates and what Cancelar reloads. Trava switches the toolbar and fields between idle and
' editing modes.
Imports Business
Public Class DirfPlanoSaudeForm

    '-----------------------------------------------------------------------------------------------------------
    Public Function VerificaAbertura() As Object
        ' Returns True if any open form of the application is an instance of this form, and False
        ' otherwise. The Boolean is returned boxed as Object.
        If (From frm In Application.OpenForms.OfType(Of DirfPlanoSaudeForm)() Select frm).Any Then
            Return True
        End If
        Return False
    End Function
    '-----------------------------------------------------------------------------------------------------------
    Private operacao As EnumHelper.OperacaoNet
    '-----------------------------------------------------------------------------------------------------------
    Private planoSaudeAtual As DirfPlanoSaude
    ''' <summary>
    ''' Key of the record shown in the controls, set only by Carregar. While it is 0, the previous
    ''' and next buttons do nothing.
    ''' </summary>
    Private ID As Integer
    '-----------------------------------------------------------------------------------------------------------
    Private Sub DirfPlanoSaudeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        ' Centres the form in the primary screen's working area. For example, a 1920-wide area and
        ' an 800-wide form give X = (1920 - 800) / 2 = 560.
        Me.Location = New Point(CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()

        ' The combo must be filled before Carregar, because Carregar picks the selected row by
        ' searching the combo's items.
        AlimentaComboBox()

        ' If GetLast returns Nothing, Carregar leaves the controls unchanged and ID stays 0.
        planoSaudeAtual = (New DirfPlanoSaudeBusiness).GetLast
        Carregar(planoSaudeAtual)
        Trava(EnumHelper.Botoes.Inicio)

        ' Focus goes to the toolbar with the Novo button selected, so the keyboard starts on the
        ' toolbar.
        Me.botoesToolStrip.Focus()
        Me.novoButton.Select()
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub Carregar(ByVal registro As DirfPlanoSaude)
        ' A Nothing record is ignored, so the controls keep whatever they showed before.
        If Not registro Is Nothing Then
            ID = CInt(registro.ID)
            Me.cnpjTextBox.Text = registro.CNPJ
            Me.registroTextBox.Text = registro.RegistroANS
            Me.nomeTextBox.Text = registro.NomeEmpresa
            Dim myArr As String()
            If Me.itemComboBox.Items.Count > 0 Then
                Me.itemComboBox.SelectedIndex = -1
                For item As Integer = 0 To Me.itemComboBox.Items.Count - 1
                    ' Each row's display text is read in turn. If no row matches, no row stays
                    ' selected.
                    myArr = Split(Me.itemComboBox.GetItemText(Me.itemComboBox.Items(item)), "-")
                    ' The code compared here is the text before the first hyphen, trimmed. For
                    ' example, a row displayed as "123 - X" yields "123".
                    If registro.Item = Trim(myArr(0)) Then
                        Me.itemComboBox.SelectedIndex = item
                        Exit For
                    End If
                Next
            End If

        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)
        ' The CNPJ settings below run after Utils.Trava, so they are the last ones applied to that
        ' box.
        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)
        ' The CNPJ is locked while an existing record is altered.
        If botoes = EnumHelper.Botoes.Editar AndAlso operacao = EnumHelper.OperacaoNet.Alteracao Then
            Me.cnpjTextBox.ReadOnly = True
            Me.cnpjTextBox.BackColor = SystemColors.ControlLight
        Else
            ' In every other mode, including a new entry, the CNPJ box is editable and white.
            Me.cnpjTextBox.ReadOnly = False
            Me.cnpjTextBox.BackColor = Color.White
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub AlimentaComboBox()
        Try
            ' Builds a two-column string table. The id column holds the first two characters of
            ' each item; descricao holds the whole item text, which is what the combo displays.
            Dim dt As New DataTable
            dt.Columns.Add("id", Type.GetType("System.String"))
            dt.Columns.Add("descricao", Type.GetType("System.String"))

            Dim listItemDirfPlano As List(Of String) = (New ItemBusiness).ListTodosItemDirfPlanosaude()
            For Each Item As String In listItemDirfPlano
                dt.Rows.Add(Mid(Item, 1, 2), Item)
            Next
            Dim ds As New DataSet
            ds.Tables.Add(dt)

            If Not listItemDirfPlano Is Nothing Then
                ' Binds through the table's DefaultView. SelectedIndex is set to -1 afterwards so
                ' that no item appears preselected.
                Me.itemComboBox.DataSource = ds.Tables(0).DefaultView
                Me.itemComboBox.DisplayMember = "descricao"
                Me.itemComboBox.ValueMember = "id"
                Me.itemComboBox.SelectedIndex = -1
            End If

        Catch ex As Exception
            ' Any failure while fetching or binding shows this message and leaves the combo as it
            ' was; the form still finishes loading.
            MsgBox("Erro ao carregar os itens relacionados: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        ' operacao is set before Trava, so Trava sees Novo and leaves the CNPJ box editable.
        Me.operacao = EnumHelper.OperacaoNet.Novo
        Trava(EnumHelper.Botoes.Editar)
        ' Only the controls in the main panel are cleared; the ID field is not touched here.
        Utils.Limpar(Me.principalPanel, Nothing)
        Me.cnpjTextBox.Focus()
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        ' An empty CNPJ box is taken to mean that no record is loaded.
        If Me.cnpjTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' operacao is set before Trava, so the CNPJ box becomes read-only while the record is
        ' altered.
        Me.operacao = EnumHelper.OperacaoNet.Alteracao
        Trava(EnumHelper.Botoes.Editar)
        Me.registroTextBox.Focus()
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' Fields are validated in this order: CNPJ, ANS registration, item, name. The first
        ' failure shows a message, focuses that field and stops, so nothing is saved.
        If Me.cnpjTextBox.Text = "" Then
            MsgBox("Campo CNPJ obrigatório em branco!", MsgBoxStyle.Information)
            Me.cnpjTextBox.Focus()
            Exit Sub
        Else
            If Not Utils.ValidaCNPJ(Me.cnpjTextBox.Text) Then
                MsgBox("Campo CNPJ invalido!", MsgBoxStyle.Information)
                ' An invalid CNPJ is wiped so the user must type it again.
                Me.cnpjTextBox.Text = ""
                Me.cnpjTextBox.Focus()
                Exit Sub
            End If
        End If

        If Me.registroTextBox.Text = "" Then
            MsgBox("Campo Registro ANS obrigatório em brano!", MsgBoxStyle.Information)
            Me.registroTextBox.Focus()
            Exit Sub
        End If

        If Me.itemComboBox.SelectedIndex = -1 Then
            MsgBox("Campo Item Relacionado obrigatório em branco!", MsgBoxStyle.Information)
            Me.itemComboBox.Focus()
            Exit Sub
        End If

        If Me.nomeTextBox.Text = "" Then
            MsgBox("Campo Nome empresarial obrigatório em branco!", MsgBoxStyle.Information)
            Me.nomeTextBox.Focus()
            Exit Sub
        End If

        ' The object is built before the duplicate check and carries the current ID, which Update
        ' relies on.
        planoSaudeAtual = AlimentaObjeto()
        Dim result As Boolean
        ' The duplicate key is CNPJ plus item, so one CNPJ may be registered under several
        ' items. A positive result is a count of existing records; when altering, it counts the
        ' record itself unless its item was changed.
        Dim IDCNPJ As Integer = (New DirfPlanoSaudeBusiness).VerificaCNPJ(Me.cnpjTextBox.Text, Mid(Me.itemComboBox.Text, 1, 3))
        ' Example while altering: if a record keeps item "123" and VerificaCNPJ returns 1, the
        ' stored item equals the combo's, so saving proceeds. Switching to an item already used
        ' with this CNPJ also returns 1, but the stored item now differs, so the save is rejected.
        If IDCNPJ > 0 AndAlso (Me.operacao = EnumHelper.OperacaoNet.Novo OrElse (New DirfPlanoSaudeBusiness).GetDirfPlanoSaude(CStr(ID)).Item <> Mid(Me.itemComboBox.Text, 1, 3)) Then
            MsgBox("CNPJ: " & Me.cnpjTextBox.Text & "  já cadastrado para esse Item Relacionado: " & Me.itemComboBox.Text & ", favor mudar o CNPJ ou a descrição do Item Relacionado !", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' operacao alone chooses between Insert and Update.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            result = (New DirfPlanoSaudeBusiness).Insert(planoSaudeAtual)
            ' After a successful insert, the form shows the record GetLast returns, and Carregar
            ' takes ID from it.
            If result Then Carregar((New DirfPlanoSaudeBusiness).GetLast)
        Else
            result = (New DirfPlanoSaudeBusiness).Update(planoSaudeAtual)
        End If

        ' On failure the form stays in editing mode so the user can correct the data and retry. On
        ' success it returns to idle.
        If Not result Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            Trava(EnumHelper.Botoes.Inicio)
            Exit Sub
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Function AlimentaObjeto() As DirfPlanoSaude
        ' The item code is the first three characters of the combo's displayed text. Carregar
        ' later matches on the text before the hyphen, so a display of "123 - X" gives "123" both
        ' ways.
        Dim objeto As New DirfPlanoSaude
        objeto.ID = ID
        objeto.CNPJ = Me.cnpjTextBox.Text
        objeto.RegistroANS = Me.registroTextBox.Text
        objeto.Item = Mid(Me.itemComboBox.Text, 1, 3)
        objeto.NomeEmpresa = Me.nomeTextBox.Text

        Return objeto
    End Function
    '-----------------------------------------------------------------------------------------------------------
    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        ' An empty CNPJ box means there is nothing to delete.
        If Me.cnpjTextBox.Text = "" Then
            MsgBox("Não foi encontrado registro para exclusão!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Answering No to the confirmation leaves everything unchanged.
        If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The record to delete is rebuilt from the controls, keeping the current ID.
        planoSaudeAtual = AlimentaObjeto()

        Dim result As Boolean = (New DirfPlanoSaudeBusiness).Delete(planoSaudeAtual)

        If Not result Then
            MsgBox("Erro ao excluir", MsgBoxStyle.Critical)
        Else
            ' After a delete the last remaining record is shown. When GetLast finds none, the
            ' panel is cleared instead.
            planoSaudeAtual = (New DirfPlanoSaudeBusiness).GetLast
            If planoSaudeAtual Is Nothing Then
                Utils.Limpar(Me.principalPanel, Nothing)
            Else
                Carregar(planoSaudeAtual)
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        ' A cancelled new entry has no record of its own, so the last record is shown. A cancelled
        ' alteration reloads the stored record by ID, discarding the edits.
        If Me.operacao = EnumHelper.OperacaoNet.Novo Then
            planoSaudeAtual = (New DirfPlanoSaudeBusiness()).GetLast
        Else
            planoSaudeAtual = (New DirfPlanoSaudeBusiness()).GetDirfPlanoSaude(CStr(ID))
        End If

        Carregar(planoSaudeAtual)
        Trava(EnumHelper.Botoes.Inicio)
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub cnpjTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cnpjTextBox.KeyPress
        ' Each key is passed through Utils.SoNumeros. When it returns 0, the key is marked handled
        ' and the character never reaches the box.
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))
        iKeyAscii = Utils.SoNumeros(iKeyAscii, "")
        If iKeyAscii = 0 Then e.Handled = True
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub registroTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles registroTextBox.KeyPress
        ' Uses the same Utils.SoNumeros key filter as the CNPJ box.
        Dim iKeyAscii As Short = CShort(Asc(e.KeyChar))
        iKeyAscii = Utils.SoNumeros(iKeyAscii, "")
        If iKeyAscii = 0 Then e.Handled = True
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub pesquisarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pesquisarButton.Click

        ' The search dialog is shown modally. Its codigo is read whatever the dialog result is,
        ' and a Nothing codigo leaves the current record unchanged.
        Dim pesquisaDirfPlanoSaudeForm As New PesquisaDirfPlanoSaudeForm
        Dim result As DialogResult = pesquisaDirfPlanoSaudeForm.ShowDialog

        If Not pesquisaDirfPlanoSaudeForm.codigo Is Nothing Then
            planoSaudeAtual = (New DirfPlanoSaudeBusiness()).GetDirfPlanoSaude(pesquisaDirfPlanoSaudeForm.codigo)
            Carregar(planoSaudeAtual)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after codigo has been read.
        pesquisaDirfPlanoSaudeForm.Dispose()

    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        ' Loads the report template and clears its database definitions so that data comes only
        ' from the objects registered below. It then sets the usuario variable, registers the firm
        ' data as Firma and the full record list as DirfPlanoSaude, and compiles and shows the
        ' report.
        Dim mrt As New Stimulsoft.Report.StiReport
        Dim dadosFirma As Firma = (New FirmaBusiness).GetFirma

        Dim listDirfPlanoSaude As List(Of DirfPlanoSaude) = (New DirfPlanoSaudeBusiness).List

        mrt.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_DirfPlanoSaude.mrt")
        mrt.Dictionary.Databases.Clear()
        mrt.Dictionary.Variables.Item("usuario").Value = [Shared].Usuario
        mrt.RegData("Firma", dadosFirma)
        mrt.RegData("DirfPlanoSaude", listDirfPlanoSaude)
        mrt.Compile()
        mrt.Show()
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        ' If GetFirst returns Nothing, Carregar's check leaves the controls unchanged.
        Dim registro As DirfPlanoSaude = (New DirfPlanoSaudeBusiness).GetFirst
        Carregar(registro)
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' With no record loaded there is no position to move back from.
        If ID = Nothing OrElse ID = 0 Then
            Exit Sub
        End If

        ' Nothing is returned when there is no earlier record, and the form then stays as it is.
        Dim registro As DirfPlanoSaude = (New DirfPlanoSaudeBusiness).GetPrevious(CStr(ID))
        If Not registro Is Nothing Then Carregar(registro)
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If ID = Nothing OrElse ID = 0 Then
            Exit Sub
        End If

        ' Nothing is returned when there is no later record, and the form then stays as it is.
        Dim registro As DirfPlanoSaude = (New DirfPlanoSaudeBusiness).GetNext(CStr(ID))
        If Not registro Is Nothing Then Carregar(registro)
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        ' If GetLast returns Nothing, Carregar's check leaves the controls unchanged.
        Dim registro As DirfPlanoSaude = (New DirfPlanoSaudeBusiness).GetLast
        Carregar(registro)
    End Sub
    '-----------------------------------------------------------------------------------------------------------
End Class
'-----------------------------------------------------------------------------------------------------------

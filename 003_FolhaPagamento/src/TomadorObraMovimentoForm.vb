Imports Business
Imports EnumHelper
Imports Stimulsoft.Report

''' <summary>
''' One record per page: the navigation buttons walk the stored movements by ID, and a single set of
''' fields serves both viewing and editing.
''' </summary>
Public Class TomadorObraMovimentoForm

#Region "Atributos"
    ''' <summary>
    ''' Set by Novo or Alterar; Save uses it to choose between insert and update, and Cancel uses it
    ''' to choose which record to show again.
    ''' </summary>
    Dim operacao As OperacaoNet

#End Region

#Region "Métodos"

    Private Sub TomadorObraMovimentoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Normal
        Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        Activate()

        ' SE NÃO TEM TABELA CRIA (o CREATE falha sem dano quando a tabela existe vazia).
        Dim negocio As New TomadorObraMovimentoBusiness
        If Not negocio.VerificaTabelaTomadorObraMovimento() Then negocio.CreateTableTomadorObraMovimento()

        ' Opens on the last movement, or with the fields empty when there is none.
        Carregar(negocio.GetLast)
        Trava(Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Private Sub Carregar(ByVal registro As TomadorObraMovimento)
        ' A null record leaves the fields untouched, so navigating past either end keeps the
        ' current movement on screen.
        If registro IsNot Nothing Then
            codigoTextBox.Text = registro.ID
            tomadorTextBox.Text = If(registro.IdTomador.HasValue, registro.IdTomador.Value, "")
            anoTextBox.Text = registro.Ano
            mesTextBox.Text = registro.Mes
            dataServicoTextBox.Text = If(registro.DataServico.HasValue, registro.DataServico.Value.ToString("dd/MM/yyyy"), "")
            ' Amounts are stored as text; blank stays blank, and anything else is shown with two
            ' decimals.
            faturaTextBox.Text = If(registro.Fatura = "", "", FormatNumber(registro.Fatura, 2))
            retidoTextBox.Text = If(registro.Retido = "", "", FormatNumber(registro.Retido, 2))
            salarioFamiliaTextBox.Text = If(registro.SalarioFamilia = "", "", FormatNumber(registro.SalarioFamilia, 2))
        End If
    End Sub

    ' Valor vazio vai ao banco como NULL; os demais com ponto decimal.
    Private Function Valor(ByVal texto As String) As String
        ' The text is parsed with the current culture and written back with a dot. For example,
        ' "1234,50" in a comma-decimal culture becomes "1234.50".
        Return If(Trim(texto) = "", Nothing, CDec(texto).ToString(Globalization.CultureInfo.InvariantCulture))
    End Function

    Private Sub Trava(ByVal estado As Botoes)
        Utils.Trava(botoesToolStrip, estado, principalFrame, Nothing)
    End Sub

    Private Sub Limpar()
        Utils.Limpar(principalPanel, Nothing)
    End Sub

    Private Function AlimentaObjeto() As TomadorObraMovimento
        Dim registro As New TomadorObraMovimento
        ' Val gives 0 for blank fields. For a new record the ID is the predicted value shown on
        ' screen.
        registro.ID = Val(codigoTextBox.Text)
        registro.IdTomador = Val(tomadorTextBox.Text)
        registro.Ano = Val(anoTextBox.Text)
        registro.Mes = Val(mesTextBox.Text)
        If IsDate(dataServicoTextBox.Text) Then registro.DataServico = CDate(dataServicoTextBox.Text)
        registro.Fatura = Valor(faturaTextBox.Text)
        registro.Retido = Valor(retidoTextBox.Text)
        registro.SalarioFamilia = Valor(salarioFamiliaTextBox.Text)
        Return registro
    End Function

    Private Sub novoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles novoButton.Click
        operacao = OperacaoNet.Novo
        Trava(Botoes.Editar)
        Limpar()
        ' O ID é identidade no banco: o código mostrado é o próximo a ser gerado.
        codigoTextBox.Text = If((New TomadorObraMovimentoBusiness).GeraCodigo, 0) + 1
        ' The year and month default to the values held in [Shared].
        anoTextBox.Text = [Shared].Ano
        mesTextBox.Text = [Shared].Mes
        tomadorTextBox.Focus()
    End Sub

    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para alteração!", MsgBoxStyle.Information)
        Else
            operacao = OperacaoNet.Alteracao
            Trava(Botoes.Editar)
            tomadorTextBox.Focus()
        End If
    End Sub

    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click
        ' The description is filled by the tomador lookup, so a blank description means the typed
        ' code matched no tomador.
        If tomadorDescricaoTextBox.Text = "" Then
            MsgBox("Campo Tomador obrigatorio em branco!", MsgBoxStyle.Information)
            tomadorTextBox.Focus()
        ElseIf Len(anoTextBox.Text) <> 4 Then
            MsgBox("Campo Ano obrigatorio em branco!", MsgBoxStyle.Information)
            anoTextBox.Focus()
        ElseIf Val(mesTextBox.Text) < 1 Or Val(mesTextBox.Text) > 12 Then
            MsgBox("Campo Mês obrigatorio em branco!", MsgBoxStyle.Information)
            mesTextBox.Focus()
        ElseIf dataServicoTextBox.Text <> "" AndAlso Not IsDate(dataServicoTextBox.Text) Then
            MsgBox("Campo Data Serviço inválido!", MsgBoxStyle.Information)
            dataServicoTextBox.Focus()
        ElseIf Not IsNumeric(faturaTextBox.Text) Then
            MsgBox("Campo Valor Fatura obrigatorio em branco!", MsgBoxStyle.Information)
            faturaTextBox.Focus()
        ElseIf (retidoTextBox.Text <> "" AndAlso Not IsNumeric(retidoTextBox.Text)) OrElse (salarioFamiliaTextBox.Text <> "" AndAlso Not IsNumeric(salarioFamiliaTextBox.Text)) Then
            MsgBox("Campo Valor inválido!", MsgBoxStyle.Information)
            retidoTextBox.Focus()
        ElseIf (From x In (New TomadorObraMovimentoBusiness).List Where x.ID <> Val(codigoTextBox.Text) And x.IdTomador = Val(tomadorTextBox.Text) And x.Ano = Val(anoTextBox.Text) And x.Mes = Val(mesTextBox.Text)).Any Then
            ' Um movimento por tomador em cada mês.
            MsgBox("Registro já existente!", MsgBoxStyle.Information)
            tomadorTextBox.Focus()
        Else
            Dim registro As TomadorObraMovimento = AlimentaObjeto()
            Dim resultado As Boolean
            If operacao = OperacaoNet.Novo Then
                resultado = (New TomadorObraMovimentoBusiness).Insert(registro)
            Else
                resultado = (New TomadorObraMovimentoBusiness).Update(registro)
            End If
            If Not resultado Then
                MsgBox("Erro ao salvar", MsgBoxStyle.Critical)
            Else
                ' Após incluir, mostra o registro com o ID que o banco deu.
                Carregar(If(operacao = OperacaoNet.Novo, (New TomadorObraMovimentoBusiness).GetLast, (New TomadorObraMovimentoBusiness).GetTomadorObraMovimento(registro.ID)))
                Trava(Botoes.Inicio)
            End If
        End If
    End Sub

    Private Sub excluirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles excluirButton.Click
        If codigoTextBox.Text = "" Then
            MsgBox("Registro não encontrado para exclusão!", MsgBoxStyle.Information)
        Else
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Deletion needs only the ID. Afterwards the last remaining movement is shown, or the
            ' fields stay empty when none is left.
            If Not (New TomadorObraMovimentoBusiness).Delete(New TomadorObraMovimento With {.ID = Val(codigoTextBox.Text)}) Then
                MsgBox("Erro ao excluir registro!", MsgBoxStyle.Critical)
            Else
                Limpar()
                Carregar((New TomadorObraMovimentoBusiness).GetLast)
            End If
        End If
    End Sub

    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click
        Dim registro As TomadorObraMovimento
        ' Cancelling a new record goes back to the last movement; cancelling an edit re-reads the
        ' current ID, which drops the changes.
        If operacao = OperacaoNet.Novo Then
            registro = (New TomadorObraMovimentoBusiness).GetLast
        Else
            registro = (New TomadorObraMovimentoBusiness).GetTomadorObraMovimento(Val(codigoTextBox.Text))
        End If
        Limpar()
        Carregar(registro)
        Trava(Botoes.Inicio)
    End Sub

    Private Sub primeiroButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles primeiroButton.Click
        Carregar((New TomadorObraMovimentoBusiness).GetFirst)
    End Sub

    Private Sub anteriorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anteriorButton.Click
        ' Previous and Next work from the ID on screen and do nothing when no record is shown.
        If codigoTextBox.Text <> "" Then Carregar((New TomadorObraMovimentoBusiness).GetPrevious(Val(codigoTextBox.Text)))
    End Sub

    Private Sub proximoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proximoButton.Click
        If codigoTextBox.Text <> "" Then Carregar((New TomadorObraMovimentoBusiness).GetNext(Val(codigoTextBox.Text)))
    End Sub

    Private Sub ultimoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ultimoButton.Click
        Carregar((New TomadorObraMovimentoBusiness).GetLast)
    End Sub

    Private Sub imprimirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imprimirButton.Click
        Dim report As New StiReport
        Dim dadosFirma = (New FirmaBusiness).GetFirma

        report.Load("C:\SyveLio\Folha_Net\relatorios\relatorio_TomadorObraMovimento.mrt")
        ' The report's own connections are cleared, so it reads only the objects registered below.
        ' The names "Firma" and "TomadorObraMovimento" must match the report's data sources.
        report.Dictionary.Databases.Clear()
        report.Dictionary.Variables("usuario").Value = [Shared].Usuario
        report.RegData("Firma", dadosFirma)
        report.RegData("TomadorObraMovimento", (New TomadorObraMovimentoBusiness).List)
        ' The report is compiled after its data is registered and before it is shown.
        report.Compile()
        report.Show()
    End Sub

    Private Sub tomadorTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tomadorTextBox.TextChanged
        ' The name is looked up on every change. Appending "" turns a missing name into "", which
        ' Save then rejects.
        tomadorDescricaoTextBox.Text = If(tomadorTextBox.Text = "", "", (New TomadorObrasBusiness).GetNome(tomadorTextBox.Text) & "")
    End Sub

    Private Sub numeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tomadorTextBox.KeyPress, anoTextBox.KeyPress, mesTextBox.KeyPress
        If Utils.SoNumeros(Asc(e.KeyChar), "") = 0 Then e.Handled = True
    End Sub

    Private Sub valores_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles faturaTextBox.KeyPress, retidoTextBox.KeyPress, salarioFamiliaTextBox.KeyPress
        ' SoDecimal receives the box itself, and any key it rejects (returns 0) is discarded.
        If Utils.SoDecimal(Asc(e.KeyChar), sender) = 0 Then e.Handled = True
    End Sub

    Private Sub dataServicoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataServicoTextBox.KeyPress
        Dim keyAscii As Short = Utils.SoNumeros(Asc(e.KeyChar), "")
        If keyAscii = 0 Then e.Handled = True
        ' A barra entra depois do 2º e do 5º caractere (dd/mm/aaaa).
        If ((Len(dataServicoTextBox.Text) = 2) Or (Len(dataServicoTextBox.Text) = 5)) And (keyAscii <> 8) And (keyAscii <> 0) Then
            dataServicoTextBox.Text = dataServicoTextBox.Text & "/"
            dataServicoTextBox.SelectionStart = Len(dataServicoTextBox.Text) + 1
        End If
    End Sub

    Private Sub campos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tomadorTextBox.KeyDown, anoTextBox.KeyDown, mesTextBox.KeyDown, dataServicoTextBox.KeyDown, faturaTextBox.KeyDown, retidoTextBox.KeyDown
        ' Enter moves to the next control in tab order.
        If e.KeyCode = Keys.Enter Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub salarioFamiliaTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salarioFamiliaTextBox.KeyDown
        ' Enter in the last field, Salário Família, moves to the Save button.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    Private Sub TomadorObraMovimentoForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set again after the form is shown, so the Novo button ends up selected.
        botoesToolStrip.Focus()
        novoButton.Select()
    End Sub

    Public Function VerificaAbertura()
        ' Returns True when any TomadorObraMovimentoForm is already open.
        If Application.OpenForms.OfType(Of TomadorObraMovimentoForm).Any Then
            Return True
        End If
        Return False
    End Function
#End Region
End Class

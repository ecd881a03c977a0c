' Edits personal protective equipment (EPI) records on a Windows form, together with an
' equipment-usage section. On load, the form fetches the last EPI record and passes it to
' Carregar. It then fetches the last usage record, passes it to CarregarUso and fills the usage
' grid only if such a record exists. Several text boxes accept only digits, and the
' certificate-validity box inserts its own date slashes. AlimentaObjeto reverses Carregar: it
' turns the text boxes back into an EPI object, mapping blank fields to 0 or Nothing.
Option Explicit On
Option Strict Off

Imports Business
Imports Data
Imports Componentes
Imports Base

Partial Public Class EquipamentoProtecaoIndividualForm
    Inherits System.Windows.Forms.Form

    Private WithEvents descricaoCodigoEpiTextBox As TextBox
    Private WithEvents Label9 As Label
    Private WithEvents codigoMovimetacaoTextBox As TextBox
    Private WithEvents Label6 As Label
    Private WithEvents Label11 As Label
    Private WithEvents dataMovimentacaoTextBox As TextBox
    Private WithEvents Label10 As Label
    Private WithEvents notaFiscalTextBox As TextBox
    Private WithEvents Label14 As Label
    Private WithEvents fornecedorTextBox As TextBox
    Private WithEvents Label13 As Label
    Private WithEvents quantidadeEntradaTextBox As TextBox
    Private WithEvents Label12 As Label
    Private WithEvents funcionarioTextBox As TextBox
    Private WithEvents nomeFuncionarioTextBox As TextBox
    Private WithEvents Label15 As Label
    Private WithEvents dataSubtituicaoTextBox As TextBox
    Private WithEvents Label19 As Label
    Private WithEvents quantidadeSaidaTextBox As TextBox
    Private WithEvents Label18 As Label
    Private WithEvents nomeEquipamentoTextBox As TextBox
    Private WithEvents equipamentoTextBox As TextBox
    Private WithEvents Label16 As Label
    Private WithEvents movimentacaoCodigoEpiTextBox As TextBox
    Private WithEvents movimentacaoCodigoNomeEpiTextBox As TextBox
    Private WithEvents Label17 As Label

    ''' <summary>
    ''' Returns True when any open form is of this type, and that includes this instance once it is
    ''' shown.
    ''' </summary>
    Public Function VerificaAbertura()

        If Application.OpenForms().OfType(Of EquipamentoProtecaoIndividualForm).Any Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        If botoes = EnumHelper.Botoes.Editar Then

        End If

    End Sub

    ''' <summary>
    ''' The steps run in order: center the form, load the last EPI, then load the last usage record
    ''' and its grid. The toolbar and the "new" button get focus last.
    ''' </summary>
    Private Sub EquipamentoProtecaoIndividualForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WindowState = FormWindowState.Normal

        Dim larguraPrimaria = Screen.PrimaryScreen.WorkingArea.Width
        Dim alturaPrimaria = Screen.PrimaryScreen.WorkingArea.Height

        ' This centers the form in the primary screen's working area. For example, a 1920x1040
        ' area with an 800x600 form gives (560, 220). The "/" operator yields a Double, which is
        ' converted implicitly because Option Strict is off.
        Dim location = New Point((larguraPrimaria - Me.Width) / 2, (alturaPrimaria - Me.Height) / 2)
        Me.Location = location

        Activate()

        Application.EnableVisualStyles()

        epi = New EPIBusiness().GetLast

        Carregar(epi)

        usoEpi = New PesquisaUsoEpiBusiness().GetLast

        CarregarUso(usoEpi)

        ' The grid is filled only when a last usage record exists, so an empty usage table leaves
        ' it untouched.
        If IsNothing(usoEpi) = False Then
            AlimentaGridUsoEpi()
        End If

        ' The entry and exit sections start disabled regardless of what was loaded.
        entradaGroupBox.Enabled = False
        saidaGroupBox.Enabled = False

        Trava(EnumHelper.Botoes.Inicio)

        botoesToolStrip.Focus()
        novoButton.Select()

    End Sub

    Private Sub dataValidadeDateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataValidadeDateTimePicker.ValueChanged

        ' The picker value is copied into the text box as dd/MM/yyyy, so AlimentaObjeto later
        ' parses the date from the text rather than from the picker.
        Dim resuldata As Date = dataValidadeDateTimePicker.Value

        dataValidadeTextBox.Text = resuldata.ToString("dd/MM/yyyy")
    End Sub

    Private Sub dataValidadeTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataValidadeTextBox.KeyPress

        Dim Keys As Int16 = Asc(e.KeyChar)
        Keys = Utils.SoNumeros(Keys, "")

        ' A zero from SoNumeros is treated as a rejected key, and setting Handled drops the
        ' character.
        If Keys = 0 Then
            e.Handled = True
        End If

        ' After two or five characters a slash is appended before the typed digit lands, so "12"
        ' followed by 0 becomes "12/0". Backspace (8) and rejected keys never add a slash.
        If (Len(dataValidadeTextBox.Text) = 2 Or Len(dataValidadeTextBox.Text) = 5) And Keys <> 8 And Keys <> 0 Then
            dataValidadeTextBox.Text = dataValidadeTextBox.Text & "/"
            dataValidadeTextBox.SelectionStart = Len(dataValidadeTextBox.Text) + 1
        End If

    End Sub

    ''' <summary>
    ''' This handler and the next two apply the same digit-only filter as the date box, without the
    ''' slashes.
    ''' </summary>
    Private Sub cadastroCodigoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cadastroCodigoTextBox.KeyPress

        Dim Keys As Int16 = Asc(e.KeyChar)
        Keys = Utils.SoNumeros(Keys, "")

        If Keys = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub certificadoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles certificadoTextBox.KeyPress

        Dim Keys As Int16 = Asc(e.KeyChar)
        Keys = Utils.SoNumeros(Keys, "")

        If Keys = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub validadeUtilizacaoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles validadeUtilizacaoTextBox.KeyPress

        Dim Keys As Int16 = Asc(e.KeyChar)
        Keys = Utils.SoNumeros(Keys, "")

        If Keys = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub Carregar(ByVal epi As EPI)

        ' With no record, every field keeps its current text.
        If Not epi Is Nothing Then

            cadastroCodigoTextBox.Text = epi.Codigo.ToString
            descricaoCadastroCodigoTextBox.Text = epi.Descricao.ToString
            certificadoTextBox.Text = epi.Certificado.ToString
            ' The validity date is nullable, so a missing date clears the box instead of showing a
            ' default value.
            If epi.ValidadeCertificado.HasValue Then
                dataValidadeTextBox.Text = epi.ValidadeCertificado.Value.ToString("dd/MM/yyyy")
            Else
                dataValidadeTextBox.Text = String.Empty
            End If
            validadeUtilizacaoTextBox.Text = epi.ValidadeUtilizacao.ToString

        End If

    End Sub

    Private Function AlimentaObjeto() As EPI

        Dim epi As New EPI

        ' Each field is trimmed before the blank check, so whitespace-only input counts as empty.
        ' A non-blank code that is not numeric makes CType throw instead of returning a value.
        If Not String.IsNullOrEmpty(cadastroCodigoTextBox.Text.Trim) Then
            epi.Codigo = CType(cadastroCodigoTextBox.Text.Trim, Integer)
        Else
            epi.Codigo = 0
        End If

        If Not String.IsNullOrEmpty(descricaoCadastroCodigoTextBox.Text.Trim) Then
            epi.Descricao = CType(descricaoCadastroCodigoTextBox.Text.Trim, String)
        Else
            epi.Descricao = Nothing
        End If

        If Not String.IsNullOrEmpty(certificadoTextBox.Text.Trim) Then
            epi.Certificado = CType(certificadoTextBox.Text.Trim, Integer)
        Else
            epi.Certificado = Nothing
        End If

        If Not String.IsNullOrEmpty(dataValidadeTextBox.Text.Trim) Then
            ' The date is parsed from the text that the picker or the key filter produced.
            ' Incomplete text such as "12/0" fails the conversion.
            epi.ValidadeCertificado = CType(dataValidadeTextBox.Text.Trim, DateTime)
        Else
            epi.ValidadeCertificado = Nothing
        End If

        If Not String.IsNullOrEmpty(validadeUtilizacaoTextBox.Text.Trim) Then
            epi.ValidadeUtilizacao = CType(validadeUtilizacaoTextBox.Text.Trim, Integer)
        Else
            epi.ValidadeUtilizacao = Nothing
        End If

        Return epi

    End Function

End Class

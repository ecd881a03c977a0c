''' <summary>
''' Edits a Business.Rais record. On load the latest record comes from RaisBusiness.GetLast,
''' Carregar copies it into the controls, and Trava switches the toolbar and frame to the idle
''' state. alterarButton sets operacao to Alteracao and unlocks the fields. salvarButton checks the
''' responsible person's CPF and e-mail and every required field, builds a fresh record with
''' AlimentaObjeto, and inserts or updates it depending on RaisBusiness.VerificaDados. Combo indexes
''' are stored one-based, so Carregar subtracts 1 and AlimentaObjeto adds 1. KeyDown handlers move
''' focus from field to field on Enter, and KeyPress handlers filter numeric fields through
''' SoNumeros.
''' </summary>
Public Class RaisForm

    ''' <summary>
    ''' Set to Alteracao only by alterarButton_Click and read by salvarButton_Click; until then it
    ''' holds the enum's default value.
    ''' </summary>
    Private operacao As EnumHelper.OperacaoNet
    ''' <summary>
    ''' Holds the record fetched on load; cancelarButton_Click reloads into a local instead of this
    ''' field.
    ''' </summary>
    Private rais As Business.Rais
    Dim funcionario As New Business.Funcionario
    Dim responsavelInformacaoEletonica As Business.ResponsavelInformacoesEletronicaBusiness

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The window is centred on the primary screen's working area, so any taskbar is left out. When
    ''' GetLast returns Nothing, Carregar skips everything and the controls keep their designer
    ''' defaults.
    ''' </summary>
    Private Sub RaisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        Me.Location = New Point(Convert.ToInt32((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2), Convert.ToInt32((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        Me.Activate()
        rais = New Business.RaisBusiness().GetLast
        Me.Carregar(rais)
        Me.Trava(EnumHelper.Botoes.Inicio)
    End Sub

    ''' <summary>
    ''' Fills the controls from a stored record. The date field is not taken from the record: it
    ''' gets today's day and month combined with Business.Shared.Ano.
    ''' </summary>
    Private Sub Carregar(ByVal rais As Business.Rais)
        If rais IsNot Nothing Then
            Dim ano As String

            ' The day is clamped to the length of the current month in the stored year. For
            ' example, on day 29 of month 2, if that year's February has 28 days, Math.Min gives
            ' 28 and the string is "28/2/" followed by the year. This keeps the string a valid
            ' date.
            ano = Math.Min(Now.Day, Date.DaysInMonth(CInt(Business.Shared.Ano), Now.Month)) & "/" & Now.Month & "/" & Business.Shared.Ano
            Me.anoTextBox.Value = ano
            Me.codigoMunicipioTextBox.Text = rais.CodigoMunicipio
            Me.codigoResponsavelTextBox.Text = rais.RESPONSA

            ' Each known code selects the combo text that starts with the same four digits, for
            ' example 1104 gives "1104- Autarquia Federal". AlimentaObjeto later reads those first
            ' four characters back. An unlisted code leaves the combo text unchanged.
            If rais.NaturezaJuridica = 1015 Then
                Me.naturezaJuridicaComboBox.Text = "1015- Órgão Público do Poder Executivo Federal"
            ElseIf rais.NaturezaJuridica = 1023 Then
                Me.naturezaJuridicaComboBox.Text = "1023- Órgão Público do Poder Executivo Estadual ou do Distrito Federal"
            ElseIf rais.NaturezaJuridica = 1031 Then
                Me.naturezaJuridicaComboBox.Text = "1031- Órgão Público do Poder Executivo Municipal"
            ElseIf rais.NaturezaJuridica = 1040 Then
                Me.naturezaJuridicaComboBox.Text = "1040- Órgão Público do Poder Legislativo Federal"
            ElseIf rais.NaturezaJuridica = 1058 Then
                Me.naturezaJuridicaComboBox.Text = "1058- Órgão Público do Poder Legislativo Estadual ou do Distrito Federal"
            ElseIf rais.NaturezaJuridica = 1066 Then
                Me.naturezaJuridicaComboBox.Text = "1066- Órgão Público do Poder Legislativo Municipal"
            ElseIf rais.NaturezaJuridica = 1074 Then
                Me.naturezaJuridicaComboBox.Text = "1074- Órgão Público do Poder Judicíario Federal"
            ElseIf rais.NaturezaJuridica = 1082 Then
                Me.naturezaJuridicaComboBox.Text = "1082- Órgão Público do Poder Judicíario Estadual"
            ElseIf rais.NaturezaJuridica = 1104 Then
                Me.naturezaJuridicaComboBox.Text = "1104- Autarquia Federal"
            ElseIf rais.NaturezaJuridica = 1112 Then
                Me.naturezaJuridicaComboBox.Text = "1112- Autarquia Estadual ou do Distrito Federal"
            ElseIf rais.NaturezaJuridica = 1120 Then
                Me.naturezaJuridicaComboBox.Text = "1120- Autarquia Municipal"
            ElseIf rais.NaturezaJuridica = 1139 Then
                Me.naturezaJuridicaComboBox.Text = "1139- Fundação Federal"
            ElseIf rais.NaturezaJuridica = 1147 Then
                Me.naturezaJuridicaComboBox.Text = "1147- Fundação Estadual ou do Distrito Federal"
            ElseIf rais.NaturezaJuridica = 1155 Then
                Me.naturezaJuridicaComboBox.Text = "1155- Fundação Municipal"
            ElseIf rais.NaturezaJuridica = 1163 Then
                Me.naturezaJuridicaComboBox.Text = "1163- Órgão Publico Autônomo Federal"
            ElseIf rais.NaturezaJuridica = 1171 Then
                Me.naturezaJuridicaComboBox.Text = "1171- Órgão Publico Autônomo Estadual ou do Distrito Federal"
            ElseIf rais.NaturezaJuridica = 1180 Then
                Me.naturezaJuridicaComboBox.Text = "1180- Órgão Publico Autônomo Municipal"
            End If

            ' Stored values are one-based and combo indexes zero-based. PORTE 2 selects index 1,
            ' and AlimentaObjeto turns index 1 back into 2.
            Me.porteEstabelecimentoComboBox.SelectedIndex = rais.PORTE - 1
            Me.optaSimplesComboBox.SelectedIndex = rais.OPCAO - 1
            Me.participaPATComboBox.SelectedIndex = rais.PAT - 1
            Me.ateCincoTextBox.Text = rais.QTD1
            Me.maisDeCincoTextBox.Text = rais.QTD2

        End If
    End Sub

    ''' <summary>
    ''' Builds a new record from the current control values without touching the database.
    ''' salvarButton_Click calls it only after its checks pass, so the combos have a selection at
    ''' that point.
    ''' </summary>
    Public Function AlimentaObjeto() As Business.Rais

        Dim rais As New Business.Rais

        ' Only the year of the date control is kept. The day and month built in Carregar are
        ' discarded.
        rais.AnoBase = Me.anoTextBox.Value.Date.Year
        ' Keeps the leading numeric code of the combo text, for example "1104- Autarquia Federal"
        ' gives "1104", which is then assigned to NaturezaJuridica.
        rais.NaturezaJuridica = Mid(Me.naturezaJuridicaComboBox.Text, 1, 4)
        rais.CodigoMunicipio = Me.codigoMunicipioTextBox.Text
        rais.RESPONSA = Me.codigoResponsavelTextBox.Text
        rais.PORTE = Me.porteEstabelecimentoComboBox.SelectedIndex + 1
        rais.OPCAO = Me.optaSimplesComboBox.SelectedIndex + 1
        rais.PAT = Me.participaPATComboBox.SelectedIndex + 1
        ' Empty quantity boxes become Nothing rather than an empty string. This happens whenever
        ' the PAT combo is at index 1, because its change handler clears both boxes.
        If Me.ateCincoTextBox.Text = "" Then
            rais.QTD1 = Nothing
        Else
            rais.QTD1 = Me.ateCincoTextBox.Text
        End If
        If Me.maisDeCincoTextBox.Text = "" Then
            rais.QTD2 = Nothing
        Else
            rais.QTD2 = Me.maisDeCincoTextBox.Text
        End If

        Return rais

    End Function
    ''' <summary>
    ''' Called with Inicio after load, a successful save and cancel, and with Editar from
    ''' alterarButton. The control locking is done by Utils.Trava, using the toolbar and
    ''' principalFrame.
    ''' </summary>
    Private Sub Trava(ByVal botoes As EnumHelper.Botoes)

        Utils.Trava(Me.botoesToolStrip, botoes, Me.principalFrame, Nothing)

        If botoes = EnumHelper.Botoes.Editar And operacao = EnumHelper.OperacaoNet.Alteracao Then
        Else

        End If

    End Sub

    Private Sub buscarCodigoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buscarCodigoButton.Click
        Process.Start("https://www.ibge.gov.br/geociencias-novoportal/organizacao-do-territorio/estrutura-territorial/15761-areas-dos-municipios.html?&t=destaques")
    End Sub

    ''' <summary>
    ''' Validation runs in a fixed order and stops at the first failure with a message, usually
    ''' focusing the offending control. No record is built or saved until every check passes.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        ' The responsible person is looked up by the code typed in the box. Their CPF and e-mail
        ' must be filled before any field of this form is checked.
        Dim responsavelInformacaoEletonica As Business.ResponsavelInformacoesEletronica = New Business.ResponsavelInformacoesEletronicaBusiness().GetResponsavelInformacao(codigoResponsavelTextBox.Text)

        If responsavelInformacaoEletonica.CPF = "" Then
            MsgBox("CPF do responsável inválido, favor arrumar a tela cadastro do funcionario!", vbInformation)
            Exit Sub
        End If

        If responsavelInformacaoEletonica.Email = "" Then
            MsgBox("E-mail do responsável inválido, favor arrumar  a tela cadastro do funcionario!", vbInformation)
            Exit Sub
        End If

        If codigoMunicipioTextBox.Text = "" Then
            MsgBox("Campo codigo do municipio obrigatório em branco!", vbInformation)
            codigoMunicipioTextBox.Focus()
            Exit Sub
        End If

        If codigoResponsavelTextBox.Text = "" Then
            MsgBox("Campo responsavel obrigatório em branco", vbInformation)
            codigoResponsavelTextBox.Focus()
            Exit Sub
        End If

        If naturezaJuridicaComboBox.Text = "" Then
            MsgBox("Campo natureza juridica obrigatório em branco", vbInformation)
            naturezaJuridicaComboBox.Focus()
            Exit Sub
        End If

        If porteEstabelecimentoComboBox.SelectedIndex = -1 Then
            MsgBox("Campo porte estabelecimento obrigatório em branco", vbInformation)
            porteEstabelecimentoComboBox.Focus()
            Exit Sub
        End If

        If optaSimplesComboBox.SelectedIndex = -1 Then
            MsgBox("Campo opta pelo simples obrigatório em branco", vbInformation)
            optaSimplesComboBox.Focus()
            Exit Sub
        End If

        If participaPATComboBox.SelectedIndex = -1 Then
            MsgBox("Campo participado PAT obrigatório em branco", vbInformation)
            participaPATComboBox.Focus()
            Exit Sub
        End If

        ' Index 0 of the PAT combo is the choice that enables the two quantity boxes, so both
        ' counts become mandatory only then.
        If participaPATComboBox.SelectedIndex = 0 Then
            If Me.ateCincoTextBox.Text = "" Then
                MsgBox("Informe a quantidade de vínculos que recebem até 5 salários mínimos!", vbInformation)
                Me.ateCincoTextBox.Focus()
                Exit Sub
            End If
            If Me.maisDeCincoTextBox.Text = "" Then
                MsgBox("Informe a quantidade de vínculos que recebem mais que 5 salários mínimos!", vbInformation)
                Me.maisDeCincoTextBox.Focus()
                Exit Sub
            End If
        End If

        Dim rais As Business.Rais = AlimentaObjeto()

        Dim sucesso As Boolean

        If Me.operacao = EnumHelper.OperacaoNet.Novo Then

        Else

            'verifica se esta tentando salvar o mesmo ano
            Dim num As Integer = New Business.RaisBusiness().VerificaDados()

            ' VerificaDados decides between the two paths: zero means no stored data, so a new row
            ' is inserted; any other count updates the existing one with UpdateRais.
            If num = 0 Then
                sucesso = New Business.RaisBusiness().Insert(rais)
            Else
                sucesso = New Business.RaisBusiness().UpdateRais(rais)
            End If
        End If

        ' On failure the form stays in its editing state so the user can retry. On success it
        ' returns to the idle state.
        If sucesso = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
            Exit Sub
        Else
            Me.Trava(EnumHelper.Botoes.Inicio)
        End If

    End Sub

    ''' <summary>
    ''' Switches to editing an existing record and starts the Enter-key chain at the date field.
    ''' </summary>
    Private Sub alterarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alterarButton.Click
        Me.operacao = EnumHelper.OperacaoNet.Alteracao
        Me.Trava(EnumHelper.Botoes.Editar)
        anoTextBox.Focus()
    End Sub

    ''' <summary>
    ''' SoNumeros returns 0 for a key it rejects. Setting Handled then stops the character from
    ''' reaching the box. The same pattern guards the other numeric boxes.
    ''' </summary>
    Private Sub codigoMunicipioTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoMunicipioTextBox.KeyPress
        Dim TeclasNumeros As Short

        TeclasNumeros = Asc(e.KeyChar)
        TeclasNumeros = SoNumeros(TeclasNumeros, "")

        If TeclasNumeros = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ateCincoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ateCincoTextBox.KeyPress
        Dim TeclasNumeros As Short

        TeclasNumeros = Asc(e.KeyChar)
        TeclasNumeros = SoNumeros(TeclasNumeros, "")

        If TeclasNumeros = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub maisDeCincoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles maisDeCincoTextBox.KeyPress
        Dim TeclasNumeros As Short

        TeclasNumeros = Asc(e.KeyChar)
        TeclasNumeros = SoNumeros(TeclasNumeros, "")

        If TeclasNumeros = 0 Then
            e.Handled = True
        End If
    End Sub


    Private Sub anoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles anoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            codigoMunicipioTextBox.Focus()
        End If
    End Sub


    Private Sub codigoMunicipioTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoMunicipioTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            codigoResponsavelTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter on an empty code opens the search dialog and copies its Codigo whatever the
    ''' dialog result, which raises TextChanged and refreshes the description. Focus then moves on
    ''' in either case.
    ''' </summary>
    Private Sub responsavelTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoResponsavelTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            If codigoResponsavelTextBox.Text = "" Then
                Dim formPesquisaResponsavel As New PesquisaResponsavelInformacaoesEletronicaForm
                Dim resultado As DialogResult = formPesquisaResponsavel.ShowDialog()
                codigoResponsavelTextBox.Text = formPesquisaResponsavel.Codigo
                formPesquisaResponsavel.Dispose()

            End If
        End If
        If e.KeyCode = Keys.Enter Then
            GroupBox3.Select()
            naturezaJuridicaComboBox.Focus()
        End If
    End Sub

    Private Sub naturezaJuridicaComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles naturezaJuridicaComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                porteEstabelecimentoComboBox.Focus()
            Case Keys.Delete
                ' Delete clears the selection, which makes the field fail the matching
                ' required-field check in salvarButton_Click.
                Me.naturezaJuridicaComboBox.SelectedIndex = -1
        End Select
    End Sub

    Private Sub porteEstabelecimentoComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles porteEstabelecimentoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                optaSimplesComboBox.Focus()
            Case Keys.Delete
                Me.porteEstabelecimentoComboBox.SelectedIndex = -1

        End Select
    End Sub

    Private Sub optaSimplesComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles optaSimplesComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                participaPATComboBox.Focus()
            Case Keys.Delete
                Me.optaSimplesComboBox.SelectedIndex = -1

        End Select
    End Sub

    Private Sub participaPATComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles participaPATComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.ateCincoTextBox.Focus()
            Case Keys.Delete
                ' Clearing to -1 raises SelectedIndexChanged, but neither branch there matches, so
                ' the quantity boxes keep their current enabled state and text.
                Me.participaPATComboBox.SelectedIndex = -1
        End Select
    End Sub

    Private Sub ateCincoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ateCincoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.maisDeCincoTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the description on every change, including each typed digit and codes set by
    ''' Carregar or the search dialog.
    ''' </summary>
    Private Sub responsavelTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoResponsavelTextBox.TextChanged
        Me.descricaoResponsavelTextBox.Text = New Business.ResponsavelInformacoesEletronicaBusiness().GetSingle(codigoResponsavelTextBox.Text)
    End Sub

    Private Sub responsavelTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoResponsavelTextBox.KeyPress
        Dim TeclasNumeros As Short

        TeclasNumeros = Asc(e.KeyChar)
        TeclasNumeros = SoNumeros(TeclasNumeros, "")

        If TeclasNumeros = 0 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Enter on the last field ends the chain by moving focus to the toolbar and selecting the save
    ''' button.
    ''' </summary>
    Private Sub maisDeCincoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles maisDeCincoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Starts with the toolbar's alter button selected, since the form opens in the idle state.
    ''' </summary>
    Private Sub RaisForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.botoesToolStrip.Focus()
        Me.alterarButton.Select()
    End Sub

    ''' <summary>
    ''' Discards edits by reloading the latest stored record. If none exists, Carregar leaves the
    ''' typed values in place, yet Trava still locks the form.
    ''' </summary>
    Private Sub cancelarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarButton.Click

        Dim rais As New Business.Rais

        rais = New Business.RaisBusiness().GetLast

        Carregar(rais)

        Trava(EnumHelper.Botoes.Inicio)


    End Sub


    ''' <summary>
    ''' Returns True when any RaisForm instance, this one included, is among the application's open
    ''' forms.
    ''' </summary>
    Public Function VerificaAbertura()
        If (From fo As RaisForm In Application.OpenForms.OfType(Of RaisForm)()).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Index 0 enables the quantity boxes. Index 1 disables them and clears their text, so
    ''' AlimentaObjeto stores Nothing for both counts.
    ''' </summary>
    Private Sub participaPATComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles participaPATComboBox.SelectedIndexChanged
        If participaPATComboBox.SelectedIndex = 0 Then
            ateCincoTextBox.Enabled = True
            maisDeCincoTextBox.Enabled = True
        Else
            If participaPATComboBox.SelectedIndex = 1 Then
                ateCincoTextBox.Enabled = False
                maisDeCincoTextBox.Enabled = False
                ateCincoTextBox.Clear()
                maisDeCincoTextBox.Clear()
            End If
        End If
    End Sub
End Class

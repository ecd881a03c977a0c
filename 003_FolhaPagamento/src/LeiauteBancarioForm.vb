' Edits the bank file layout settings for two banks on one form: one Bradesco record and one CEF
' record. On load the latest Bradesco record is read and, only when it exists, the latest CEF
' record too; stored two-character codes are turned back into the combo box texts they came from.
' Saving reverses this: AlimentaObjeto and AlimentaCEF cut the first two characters of each combo
' text into a code, and each record is inserted when its count check returns zero and updated
' otherwise. Focus handlers fill the caption and help boxes from a per-field help lookup and clear
' them on leaving, while KeyDown handlers move focus along the fields on Enter.
Imports System.Windows.Forms
Imports System.Drawing

Imports Business

Public Class LeiauteBancarioForm

    ''' <summary>
    ''' Reports whether any LeiauteBancarioForm instance is among the application's open forms, this
    ''' one included once shown; with no As clause the function returns Object, so callers receive a
    ''' boxed Boolean.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of LeiauteBancarioForm).Any = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub LeiauteBancarioForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal
        ' Centers the form in the primary screen's working area; / gives a Double that is
        ' converted to Integer for the Point, so a 1366-wide area and a 600-wide form give an X of
        ' 383.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)
        Me.Activate()
        Application.EnableVisualStyles()
        layoutArquivoTextBox.Focus()

        ' Only the most recent Bradesco record is shown; Carregar checks for Nothing, so an empty
        ' result leaves every field blank.
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetLast
        Carregar(lei)
        
    End Sub
    ''' <summary>
    ''' Copies a Bradesco record into the first group of fields and maps its layout code back to
    ''' combo text: "01" and "02" pick their entries, and any other code leaves
    ''' leiauteBradescoComboBox as it was. The CEF record is loaded only inside this Nothing check,
    ''' so with no Bradesco record the CEF fields stay blank even if a CEF record exists.
    ''' </summary>
    Sub Carregar(ByVal leiauteBancario As LeiauteBancarioBradesco)

        If Not leiauteBancario Is Nothing Then
            layoutArquivoTextBox.Text = leiauteBancario.LayoutArquivo
            layoutLoteTextBox.Text = leiauteBancario.LayoutLote
            entidadeComboBox.Text = leiauteBancario.RazaoEntidade
            trabalhadoresComboBox.Text = leiauteBancario.RazaoTrabalhador
            If (leiauteBancario.Leiaute = "01") Then
                ' The display text starts with the same two characters that AlimentaObjeto later
                ' cuts off with Mid, so saving this text again yields "01".
                leiauteBradescoComboBox.Text = "01 - DCPS "
            ElseIf (leiauteBancario.Leiaute = "02") Then
                leiauteBradescoComboBox.Text = "02 - CNAB 240 Posições"
            End If

            Dim bll As New LeiauteBancarioCEFBusiness
            Dim lei As LeiauteBancarioCEF = bll.GetLast

            CarregarCEF(lei)


        End If
    End Sub
    ''' <summary>
    ''' Maps each stored CEF code to its combo text; an empty or unknown code falls through to the
    ''' empty Else and leaves that combo untouched, so it keeps whatever text it had before.
    ''' </summary>
    Sub CarregarCEF(ByVal leiauteCEF As LeiauteBancarioCEF)

        If Not leiauteCEF Is Nothing Then

            If (leiauteCEF.Leiaute = "01") Then
                leiauteCaixaComboBox.Text = "01 - Febraban  240 - Siacc"
            End If
            ' Recognised compromise types are 01, 02, 03, 06 and 11; for example "06" shows "06 -
            ' Salário Ampliação de Base", while "04" changes nothing.
            If (leiauteCEF.TipoCompromisso = "01") Then
                tipoComboBox.Text = "01 - Pagamento a Fornecedor"
            ElseIf (leiauteCEF.TipoCompromisso = "02") Then
                tipoComboBox.Text = "02 - Pagamento de Salários"
            ElseIf (leiauteCEF.TipoCompromisso = "03") Then
                tipoComboBox.Text = "03 - Autopagamento"
            ElseIf (leiauteCEF.TipoCompromisso = "06") Then
                tipoComboBox.Text = "06 - Salário Ampliação de Base"
            ElseIf (leiauteCEF.TipoCompromisso = "11") Then
                tipoComboBox.Text = "11 - Débito em conta"
            Else
            End If
            ' The compromise code is copied as is, with no mapping, matching how AlimentaCEF reads
            ' the whole text back.
            codigoTextBox.Text = leiauteCEF.CodigoCompromisso

            ' Register types 00, 01, 02, 98 and 99 are the only ones mapped here.
            If (leiauteCEF.TipoRegistroCNAB = "00") Then
                tipoRegistroComboBox.Text = "00 - Header Geral"
            ElseIf (leiauteCEF.TipoRegistroCNAB = "01") Then
                tipoRegistroComboBox.Text = "01 - Header Parcial/Lote"
            ElseIf (leiauteCEF.TipoRegistroCNAB = "02") Then
                tipoRegistroComboBox.Text = "02 - Registro Detalhe"
            ElseIf (leiauteCEF.TipoRegistroCNAB = "98") Then
                tipoRegistroComboBox.Text = "98 - Trailer Parcial/Lote"
            ElseIf (leiauteCEF.TipoRegistroCNAB = "99") Then
                tipoRegistroComboBox.Text = "99 - Trailer Geral"
            Else
            End If

            If (leiauteCEF.TipoInscricao = "01") Then
                tipoInscricaoComboBox.Text = "01 - CPF"
            ElseIf (leiauteCEF.TipoInscricao = "02") Then
                tipoInscricaoComboBox.Text = "02 - CNPJ"
            Else
            End If

        End If
    End Sub
    ''' <summary>
    ''' Saves both records independently: Bradesco first, then CEF, each choosing insert or update
    ''' from its own count check. The CEF save runs whether or not the Bradesco save succeeded.
    ''' </summary>
    Private Sub salvarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvarButton.Click

        Dim bradesco As LeiauteBancarioBradesco = AlimentaObjeto()

        Dim insertOK As Boolean
        Dim updateOK As Boolean
        ' A zero count means no Bradesco record is stored yet, so the form inserts; any other
        ' count, including more than one, leads to Update with the newly built object.
        Dim count As Integer = New LeiauteBancarioBradescoBusiness().VerificaCodigo

        If (count = 0) Then
            insertOK = New LeiauteBancarioBradescoBusiness().Insert(bradesco)
        Else
            updateOK = New LeiauteBancarioBradescoBusiness().Update(bradesco)
        End If

        Dim CEF As LeiauteBancarioCEF = AlimentaCEF()

        Dim insertOKCEF As Boolean
        Dim updateOKCEF As Boolean
        ' Same decision for CEF using its own count, so one record can be inserted while the other
        ' is updated in the same click.
        Dim countCEF As Integer = New LeiauteBancarioCEFBusiness().VerificaCodigoCEF

        If (countCEF = 0) Then
            insertOKCEF = New LeiauteBancarioCEFBusiness().Insert(CEF)
        Else
            updateOKCEF = New LeiauteBancarioCEFBusiness().Update(CEF)
        End If


        ' The confirmation appears only when the Bradesco insert returned True; the update result
        ' and both CEF results produce no message either way.
        If (insertOK = True) Then
            MsgBox("Registro salvo com sucesso!", MsgBoxStyle.Information)
        ElseIf updateOK = True Then
        Else
        End If
    End Sub
   
    ''' <summary>
    ''' Builds a new Bradesco object from the controls; Mid(text, 1, 2) keeps the leading code, so
    ''' "02 - CNAB 240 Posições" becomes "02" and an empty combo gives an empty string.
    ''' </summary>
    Function AlimentaObjeto() As LeiauteBancarioBradesco
        Dim leiauteBradesco As New LeiauteBancarioBradesco

        leiauteBradesco.LayoutArquivo = layoutArquivoTextBox.Text
        leiauteBradesco.LayoutLote = layoutLoteTextBox.Text
        leiauteBradesco.Leiaute = (Mid(leiauteBradescoComboBox.Text, 1, 2))
        leiauteBradesco.RazaoEntidade = entidadeComboBox.Text
        leiauteBradesco.RazaoTrabalhador = trabalhadoresComboBox.Text

        Return leiauteBradesco
    End Function
    ''' <summary>
    ''' Builds the CEF object the same way: each combo contributes its first two characters and
    ''' codigoTextBox its whole text, so "11 - Débito em conta" becomes "11".
    ''' </summary>
    Function AlimentaCEF() As LeiauteBancarioCEF
        Dim leiauteCEF As New LeiauteBancarioCEF

        leiauteCEF.Leiaute = (Mid(leiauteCaixaComboBox.Text, 1, 2))

        leiauteCEF.TipoCompromisso = (Mid(tipoComboBox.Text, 1, 2))
        leiauteCEF.CodigoCompromisso = codigoTextBox.Text
        leiauteCEF.TipoRegistroCNAB = (Mid(tipoRegistroComboBox.Text, 1, 2))
        leiauteCEF.TipoInscricao = (Mid(tipoInscricaoComboBox.Text, 1, 2))

        Return leiauteCEF
    End Function

    ''' <summary>
    ''' Each GotFocus handler looks up help for one field by field name and layout name and shows
    ''' its caption and text; the matching LostFocus handler blanks both boxes, so only the focused
    ''' field's help is visible.
    ''' </summary>
    Private Sub layoutArquivoTextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles layoutArquivoTextBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("LayoutArquivo", "LeiauteBradesco")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub

    Private Sub layoutLoteTextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles layoutLoteTextBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("LayoutLote", "LeiauteBradesco")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub layoutLoteTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles layoutLoteTextBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub
    Private Sub layoutArquivoTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles layoutArquivoTextBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Filters typing through Utils.SoNumeros: the key's character code is passed in, and a zero
    ''' result marks the key handled, so the character never reaches the text box.
    ''' </summary>
    Private Sub layoutArquivoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles layoutArquivoTextBox.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)
        x = Utils.SoNumeros(x, "")
        If x = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub layoutLoteTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles layoutLoteTextBox.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)
        x = Utils.SoNumeros(x, "")
        If x = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter advances focus along the Bradesco fields; from layoutLoteTextBox it switches
    ''' TabControl1 to its last tab instead.
    ''' </summary>
    Private Sub layoutArquivoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles layoutArquivoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            layoutLoteTextBox.Focus()
        End If
    End Sub

    Private Sub layoutLoteTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles layoutLoteTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControl1.SelectTab(TabControl1.TabCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same filter as the layout boxes, applied to the CEF compromise code.
    ''' </summary>
    Private Sub codigoTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)
        x = Utils.SoNumeros(x, "")
        If x = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The index expression is used as a Boolean: only SelectedIndex 1 gives zero and selects
    ''' TabControl2's last tab; index 0 gives -1 and a cleared selection gives -2, both nonzero, so
    ''' they select the tab before the last.
    ''' </summary>
    Private Sub leiauteBradescoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leiauteBradescoComboBox.SelectedIndexChanged

        If (leiauteBradescoComboBox.SelectedIndex - 1) Then
            TabControl2.SelectTab(TabControl2.TabCount - 2)
        Else
            TabControl2.SelectTab(TabControl2.TabCount - 1)
        End If
    End Sub

    ''' <summary>
    ''' Delete clears the selection through late binding on sender, which relies on the sender being
    ''' a ComboBox; Enter moves to tipoComboBox, starting the CEF field chain.
    ''' </summary>
    Private Sub leiauteCaixaComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles leiauteCaixaComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
            Case Keys.Enter
                tipoComboBox.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter continues the CEF chain from compromise type to compromise code.
    ''' </summary>
    Private Sub tipoComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            codigoTextBox.Focus()
        End If
    End Sub

    Private Sub codigoTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codigoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tipoRegistroComboBox.Focus()
        End If
    End Sub

    Private Sub leiauteBradescoComboBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leiauteBradescoComboBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("Leiaute", "LeiauteBradesco")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    ''' <summary>
    ''' CEF fields use the Bradesco business class as well, with "LeiauteCEF" as the layout
    ''' argument; the help row comes back as a LeiauteBancarioBradesco whose Caption and Ajuda are
    ''' shown.
    ''' </summary>
    Private Sub leiauteCaixaComboBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leiauteCaixaComboBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("Leiaute", "LeiauteCEF")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub entidadeComboBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles entidadeComboBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("RazaoEntidade", "LeiauteBradesco")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub trabalhadoresComboBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trabalhadoresComboBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("RazaoTrabalhador", "LeiauteBradesco")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub tipoComboBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoComboBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("TipoCompromisso", "LeiauteCEF")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub codigoTextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoTextBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("CodigoCompromisso", "LeiauteCEF")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub leiauteBradescoComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leiauteBradescoComboBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub
    Private Sub leiauteCaixaComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leiauteCaixaComboBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub
    Private Sub entidadeComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles entidadeComboBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub
    Private Sub trabalhadoresComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trabalhadoresComboBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub
    Private Sub codigoTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codigoTextBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub
    Private Sub tipoComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoComboBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Delete clears the selection via late binding, as in leiauteCaixaComboBox_KeyDown; other keys
    ''' are left to the combo's default handling.
    ''' </summary>
    Private Sub leiauteBradescoComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles leiauteBradescoComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
        End Select
    End Sub
    Private Sub entidadeComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles entidadeComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
        End Select
    End Sub
    Private Sub trabalhadoresComboBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles trabalhadoresComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                sender.selectedindex = -1
        End Select
    End Sub

    ''' <summary>
    ''' Enter continues the CEF chain to tipoInscricaoComboBox.
    ''' </summary>
    Private Sub tipoRegistroComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoRegistroComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tipoInscricaoComboBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The help key here is "TipoRegistro", not the property name TipoRegistroCNAB used when
    ''' saving.
    ''' </summary>
    Private Sub tipoRegistroComboBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoRegistroComboBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("TipoRegistro", "LeiauteCEF")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub tipoRegistroComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoRegistroComboBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Last field of the chain: Enter focuses the toolbar and selects salvarButton, leaving the
    ''' save itself to a separate click.
    ''' </summary>
    Private Sub tipoInscricaoComboBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipoInscricaoComboBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub
    Private Sub tipoInscricaoComboBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoInscricaoComboBox.GotFocus
        Dim bll As New LeiauteBancarioBradescoBusiness
        Dim lei As LeiauteBancarioBradesco = bll.GetSingle("TipoInscricao", "LeiauteCEF")
        captionTextBox.Text = lei.Caption
        ajudaTextBox.Text = lei.Ajuda
    End Sub
    Private Sub tipoInscricaoComboBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipoInscricaoComboBox.LostFocus
        captionTextBox.Text = ""
        ajudaTextBox.Text = ""
    End Sub

End Class

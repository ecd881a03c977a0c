' Edits a single web server connection record (name, host, database, port, user and password) in a
' Windows form. On load, the most recent record is fetched through WebServidorBusiness and copied
' into the text boxes. On save, the boxes are checked for blanks and copied into a new WebServidor
' by AlimentaObjeto, which is then written as an update or an insert depending on whether the
' typed name already exists. Pressing Enter moves focus along a fixed chain of boxes that ends at
' the save button.
Imports Business

Public Class WebServidorForm
    Private servidorWeb As WebServidor

    ''' <summary>
    ''' Returns True when any WebServidorForm instance, this one included, is among the
    ''' application's open forms.
    ''' </summary>
    Public Function VerificaAbertura()
        If Application.OpenForms.OfType(Of WebServidorForm).Any Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub WebServidorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal

        ' Centers the form in the primary screen's working area; for a 1920-pixel-wide area and a
        ' 600-pixel-wide form, the left edge lands at (1920 - 600) / 2 = 660.
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        Me.Activate()

        ' GetLast supplies the record to show; when it returns Nothing, Carregar leaves the boxes
        ' as designed.
        servidorWeb = New WebServidorBusiness().GetLast()

        Me.Carregar(servidorWeb)

        ' The tool strip takes focus first so that Select can place the initial focus on the save
        ' button inside it.
        botoesToolStrip.Focus()
        salvarButton.Select()

    End Sub

    ''' <summary>
    ''' Copies each field of the given record into its text box; a Nothing record is ignored, so the
    ''' current contents stay.
    ''' </summary>
    Public Sub Carregar(servidor As WebServidor)

        If Not servidor Is Nothing Then
            nomeTextBox.Text = servidor.Nome
            hostTextBox.Text = servidor.Host
            bancoDadosTextBox.Text = servidor.Banco
            portaTextBox.Text = servidor.Porta
            userTextBox.Text = servidor.User
            passwordTextBox.Text = servidor.Senha

        End If

    End Sub

    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click

        ' Fields are checked in screen order; the first blank one gets a message and the focus,
        ' and nothing is saved.
        If nomeTextBox.Text = "" Then
            MsgBox("Campo Nome da conexão obrigatório em branco!", MsgBoxStyle.Information)
            nomeTextBox.Focus()
            Exit Sub
        End If

        If hostTextBox.Text = "" Then
            MsgBox("Campo Host name/IP obrigatório em branco!", MsgBoxStyle.Information)
            hostTextBox.Focus()
            Exit Sub
        End If

        If bancoDadosTextBox.Text = "" Then
            MsgBox("Campo Banco de dados obrigatório em branco!", MsgBoxStyle.Information)
            bancoDadosTextBox.Focus()
            Exit Sub
        End If

        If portaTextBox.Text = "" Then
            MsgBox("Campo Porta obrigatório em branco!", MsgBoxStyle.Information)
            portaTextBox.Focus()
            Exit Sub
        End If

        If userTextBox.Text = "" Then
            MsgBox("Campo User name obrigatório em branco!", MsgBoxStyle.Information)
            userTextBox.Focus()
            Exit Sub
        End If

        If passwordTextBox.Text = "" Then
            MsgBox("Campo Password obrigatório em branco!", MsgBoxStyle.Information)
            passwordTextBox.Focus()
            Exit Sub
        End If

        servidorWeb = AlimentaObjeto()

        Dim vGravou As Boolean

        Dim existe As String

        ' The typed name acts as the key: a positive result from VerificaNome sends the record to
        ' Update, and anything else sends it to Insert, so a renamed connection goes through
        ' Insert.
        existe = New WebServidorBusiness().VerificaNome(nomeTextBox.Text)
        If existe > 0 Then
            vGravou = New WebServidorBusiness().Update(servidorWeb)
        Else
            vGravou = New WebServidorBusiness().Insert(servidorWeb)
        End If

        ' Only the Boolean returned by Update or Insert decides which message appears.
        If vGravou = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            MsgBox("Informações gravadas com sucesso.!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh WebServidor from the boxes' current text instead of reusing the object loaded
    ''' in Load.
    ''' </summary>
    Function AlimentaObjeto() As WebServidor
        Dim web As New WebServidor()

        web.Nome = nomeTextBox.Text
        web.Host = hostTextBox.Text
        web.Banco = bancoDadosTextBox.Text
        web.Porta = portaTextBox.Text
        web.User = userTextBox.Text
        web.Senha = passwordTextBox.Text

        Return web

    End Function

    Private Sub portaTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles portaTextBox.KeyPress

        ' The key's character code goes through Utils.SoNumeros; a result of 0 marks the key as
        ' handled, so it never reaches the port box.
        Dim tecla As Short = Asc(e.KeyChar)
        tecla = Utils.SoNumeros(tecla, "")

        If tecla = 0 Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Enter moves focus to the next box in the chain: name, host, database, port, user, password.
    ''' </summary>
    Private Sub nomeTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles nomeTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            hostTextBox.Focus()
        End If
    End Sub

    Private Sub hostTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles hostTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            bancoDadosTextBox.Focus()
        End If
    End Sub

    Private Sub bancoDadosTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles bancoDadosTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            portaTextBox.Focus()
        End If
    End Sub

    Private Sub portaTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles portaTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            userTextBox.Focus()
        End If
    End Sub

    Private Sub userTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles userTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            passwordTextBox.Focus()
        End If
    End Sub

    Private Sub passwordTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles passwordTextBox.KeyDown
        ' Enter in the last box ends the chain on the save button without saving; the button still
        ' has to be pressed.
        If e.KeyCode = Keys.Enter Then
            botoesToolStrip.Focus()
            salvarButton.Select()
        End If
    End Sub
End Class

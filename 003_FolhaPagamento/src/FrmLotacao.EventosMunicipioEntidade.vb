' Handles keyboard and lookup events for a date field and for two parallel municipality/entity
' field pairs, one lotado group and one cedido group. Code boxes accept only keys that
' Utils.SoNumeros does not turn into zero. Pressing Enter on an empty code box, or clicking a
' search button, opens a modal search form whose chosen code is copied back. Writing a code fires
' TextChanged, which fetches the description through OrgaoAudespBusiness. A municipality
' description enables or disables its group's entity controls, and entity lookups read that
' group's municipality box, so the municipality must be filled first.
Imports Business
Partial Public Class FrmLotacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A zero result from Utils.SoNumeros is treated as a rejected key, and setting Handled stops
    ''' the character from reaching the box.
    ''' </summary>
    Private Sub TxtChapa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only an empty box opens the employee search. Whatever codigo the dialog holds when it closes
    ''' replaces the box text.
    ''' </summary>
    Private Sub TxtChapa_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoTextBox.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            If codigoTextBox.Text = "" Then
                Dim FormPesquisa As New PesquisaFuncionarioForm
                FormPesquisa.ShowDialog()

                codigoTextBox.Text = FormPesquisa.codigo
                FormPesquisa.Dispose()
            End If

        End If
        If (e.KeyCode = Keys.Enter) Then
        End If

    End Sub
    Private Sub TxtDataHistorico_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataHistoricoTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
        ' KeyPress runs before the character is inserted, so the length is checked first. Typing
        ' "0" into "12" appends "/" to give "12/", and the "0" then follows it. Backspace (8) and
        ' rejected keys add no slash.
        If (Len(dataHistoricoTextBox.Text) = 2 Or Len(dataHistoricoTextBox.Text) = 5) And Not KeyAscii = 8 And Not KeyAscii = 0 Then
            dataHistoricoTextBox.Text = dataHistoricoTextBox.Text & "/"
            ' Assigning Text moves the caret to the start, so it is sent back to the end for the
            ' pending character to land after the slash.
            dataHistoricoTextBox.SelectionStart = Len(dataHistoricoTextBox.Text) + 1
        End If
    End Sub

    Private Sub TxtDataHistorico_LostFocus(sender As Object, e As EventArgs) Handles dataHistoricoTextBox.LostFocus
        If dataHistoricoTextBox.Text <> "" Then
            ' Or binds tighter than OrElse, so CDate is reached only when the text parses and is
            ' exactly 10 characters long, as dd/mm/yyyy. Years below 1753 are rejected. Focus
            ' returns to the box until the date is corrected or cleared. Empty text skips all
            ' checks.
            If Not IsDate(dataHistoricoTextBox.Text) Or dataHistoricoTextBox.TextLength <> 10 OrElse Year(CDate(dataHistoricoTextBox.Text)) < 1753 Then
                MsgBox("Data Inválida", MsgBoxStyle.Information)
                dataHistoricoTextBox.Focus()
            Else

            End If
        Else

        End If
    End Sub

    Private Sub TxtCodMun_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoMunicipioTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke and on every programmatic assignment, querying the municipality with
    ''' the partial code typed so far.
    ''' </summary>
    Private Sub TxtCodMun_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles codigoMunicipioTextBox.TextChanged

        descricaoCodMunLotadoTextBox.Text = New OrgaoAudespBusiness().GetSingleMunicipio(codigoMunicipioTextBox.Text)

        ' An empty description means no match, so the entity code, its search button and its
        ' description box are disabled. The entity code text itself is left as it is.
        If descricaoCodMunLotadoTextBox.Text <> "" Then
            codigoEntidadeTextBox.Enabled = True
            pesquiEntidadeLotadoButton.Enabled = True
            descricaoCodEntLotadoTextBox.Enabled = True
        Else
            codigoEntidadeTextBox.Enabled = False
            pesquiEntidadeLotadoButton.Enabled = False
            descricaoCodEntLotadoTextBox.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Assigning the chosen code below fires TextChanged, which fills the description and enables
    ''' the entity controls.
    ''' </summary>
    Private Sub TxtCodMun_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoMunicipioTextBox.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            If codigoMunicipioTextBox.Text = "" Then
                Dim FormPesquisa As New PesquisaOrgaoAudespForm
                FormPesquisa.wkAux = "Municipio"

                FormPesquisa.ShowDialog()

                codigoMunicipioTextBox.Text = FormPesquisa.codigoMunicipio
                FormPesquisa.Dispose()
            End If


        End If
        If (e.KeyCode = Keys.Enter) Then
        End If
    End Sub
    ''' <summary>
    ''' Success is judged by codigoMunicipio, not by the dialog result. The municipality is fetched
    ''' again to get its code and name.
    ''' </summary>
    Private Sub pesqMunicipioLotadoButton_Click(sender As Object, e As EventArgs) Handles pesqMunicipioLotadoButton.Click
        Dim formPesquisa As New PesquisaOrgaoAudespForm
        formPesquisa.wkAux = "Municipio"

        Dim result As DialogResult = formPesquisa.ShowDialog()

        If Not formPesquisa.codigoMunicipio Is Nothing Then

            Dim entidade As OrgaoAudesp = New OrgaoAudespBusiness().GetOrgaoAudespMunicipio(formPesquisa.codigoMunicipio)

            If Not entidade Is Nothing Then
                ' This assignment fires TextChanged, which sets the description once. The next
                ' line then overwrites it with entidade.Municipio.
                codigoMunicipioTextBox.Text = entidade.CodigoMunicipio
                descricaoCodMunLotadoTextBox.Text = entidade.Municipio
            End If
        End If
        formPesquisa.Dispose()
    End Sub
    Private Sub TxtCodEnt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoEntidadeTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The lookup needs both codes, so the entity name comes from the municipality text currently
    ''' in its box.
    ''' </summary>
    Private Sub TxtCodEnt_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles codigoEntidadeTextBox.TextChanged
        descricaoCodEntLotadoTextBox.Text = New OrgaoAudespBusiness().GetSingleEntidade(codigoMunicipioTextBox.Text, codigoEntidadeTextBox.Text)
    End Sub
    Private Sub TxtCodEnt_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoEntidadeTextBox.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            If codigoEntidadeTextBox.Text = "" Then
                Dim FormPesquisa As New PesquisaOrgaoAudespForm
                FormPesquisa.wkAux = "Entidade"
                ' The search is pre-filtered by the municipality typed in the lotado group.
                FormPesquisa.codigoMunicipio = codigoMunicipioTextBox.Text

                FormPesquisa.ShowDialog()

                codigoEntidadeTextBox.Text = FormPesquisa.CodigoEntidade
                FormPesquisa.Dispose()
            End If


        End If
        If (e.KeyCode = Keys.Enter) Then
        End If
    End Sub
    Private Sub pesquiEntidadeLotadoButton_Click(sender As Object, e As EventArgs) Handles pesquiEntidadeLotadoButton.Click
        Dim formPesquisa As New PesquisaOrgaoAudespForm
        formPesquisa.wkAux = "Entidade"
        formPesquisa.codigoMunicipio = codigoMunicipioTextBox.Text

        Dim result As DialogResult = formPesquisa.ShowDialog()

        If Not formPesquisa.codigoMunicipio Is Nothing Then

            ' Both codes are read back from the search form, so any municipality the form settled
            ' on is used in place of the box text.
            Dim entidade As OrgaoAudesp = New OrgaoAudespBusiness().GetOrgaoAudespEntidade(formPesquisa.codigoMunicipio, formPesquisa.CodigoEntidade)

            If Not entidade Is Nothing Then
                codigoEntidadeTextBox.Text = entidade.CodigoEntidade
                descricaoCodEntLotadoTextBox.Text = entidade.NomeEntidade
            End If
        End If
        formPesquisa.Dispose()
    End Sub
    Private Sub TxtCedidoMun_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoMunTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the lotado municipality logic for the cedido group. A non-empty name enables
    ''' codigoEntTextBox, pesqEntidadeCedidoButton and nomeEntidadeTextBox.
    ''' </summary>
    Private Sub TxtCedidoMun_TextChanged(sender As Object, e As EventArgs) Handles codigoMunTextBox.TextChanged
        nomeMunicipioTextBox.Text = New OrgaoAudespBusiness().GetSingleMunicipio(codigoMunTextBox.Text)

        If (nomeMunicipioTextBox.Text <> "") Then
            codigoEntTextBox.Enabled = True
            pesqEntidadeCedidoButton.Enabled = True
            nomeEntidadeTextBox.Enabled = True
        Else
            codigoEntTextBox.Enabled = False
            pesqEntidadeCedidoButton.Enabled = False
            nomeEntidadeTextBox.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enter on an empty cedido municipality box opens the search in "Municipio" mode. The returned
    ''' code then drives TextChanged above.
    ''' </summary>
    Private Sub TxtCedidoMun_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoMunTextBox.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            If codigoMunTextBox.Text = "" Then
                Dim FormPesquisa As New PesquisaOrgaoAudespForm
                FormPesquisa.wkAux = "Municipio"

                FormPesquisa.ShowDialog()

                codigoMunTextBox.Text = FormPesquisa.codigoMunicipio
                FormPesquisa.Dispose()
            End If

        End If
        If (e.KeyCode = Keys.Enter) Then
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the lotado municipality button, writing into the cedido boxes. Setting
    ''' codigoMunTextBox fires its TextChanged before the name is overwritten.
    ''' </summary>
    Private Sub pesqMunicipioCedidoButton_Click(sender As Object, e As EventArgs) Handles pesqMunicipioCedidoButton.Click
        Dim formPesquisa As New PesquisaOrgaoAudespForm
        formPesquisa.wkAux = "Municipio"

        Dim result As DialogResult = formPesquisa.ShowDialog()

        If Not formPesquisa.codigoMunicipio Is Nothing Then

            Dim entidade As OrgaoAudesp = New OrgaoAudespBusiness().GetOrgaoAudespMunicipio(formPesquisa.codigoMunicipio)

            If Not entidade Is Nothing Then
                codigoMunTextBox.Text = entidade.CodigoMunicipio
                nomeMunicipioTextBox.Text = entidade.Municipio
            End If
        End If
        formPesquisa.Dispose()
    End Sub
    Private Sub TxtCedidoEnt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles codigoEntTextBox.KeyPress
        Dim KeyAscii As Int16 = Asc(e.KeyChar)
        KeyAscii = Utils.SoNumeros(KeyAscii, "")
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Uses the cedido municipality box together with the entity code, so the cedido group's
    ''' lookups stay independent of the lotado group.
    ''' </summary>
    Private Sub TxtCedidoEnt_TextChanged(sender As Object, e As EventArgs) Handles codigoEntTextBox.TextChanged
        nomeEntidadeTextBox.Text = New OrgaoAudespBusiness().GetSingleEntidade(codigoMunTextBox.Text, codigoEntTextBox.Text)
    End Sub
    Private Sub TxtCedidoEnt_KeyDown(sender As Object, e As KeyEventArgs) Handles codigoEntTextBox.KeyDown

        If (e.KeyCode = Keys.Enter) Then
            If codigoEntTextBox.Text = "" Then
                Dim FormPesquisa As New PesquisaOrgaoAudespForm
                FormPesquisa.wkAux = "Entidade"
                FormPesquisa.codigoMunicipio = codigoMunTextBox.Text

                FormPesquisa.ShowDialog()

                codigoEntTextBox.Text = FormPesquisa.CodigoEntidade
                FormPesquisa.Dispose()
            End If

        End If
        If (e.KeyCode = Keys.Enter) Then
        End If
    End Sub
    ''' <summary>
    ''' The search is restricted to the cedido municipality. The entity is then fetched with the
    ''' codes the form returns, and code and name are written only when a record is found.
    ''' </summary>
    Private Sub pesqEntidadeCedidoButton_Click(sender As Object, e As EventArgs) Handles pesqEntidadeCedidoButton.Click
        Dim formPesquisa As New PesquisaOrgaoAudespForm
        formPesquisa.wkAux = "Entidade"
        formPesquisa.codigoMunicipio = codigoMunTextBox.Text

        Dim result As DialogResult = formPesquisa.ShowDialog()

        If Not formPesquisa.codigoMunicipio Is Nothing Then

            Dim entidade As OrgaoAudesp = New OrgaoAudespBusiness().GetOrgaoAudespEntidade(formPesquisa.codigoMunicipio, formPesquisa.CodigoEntidade)

            If Not entidade Is Nothing Then
                codigoEntTextBox.Text = entidade.CodigoEntidade
                nomeEntidadeTextBox.Text = entidade.NomeEntidade
            End If
        End If
        formPesquisa.Dispose()
    End Sub

End Class

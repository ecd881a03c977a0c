Imports Business

''' <summary>
''' Form that unlocks the system: it takes an 8-character release key, turns it into a release date
''' and saves the key for the current company code.
''' </summary>
Public Class LiberacaoSistemaForm
    ''' <summary>
    ''' Starts as the record returned by GetLast in Load, and is replaced in salvarButton_Click by
    ''' the object built in AlimentaObjeto.
    ''' </summary>
    Dim liberaSistema As LiberacaoSistema = New LiberacaoSistema
    ''' <summary>
    ''' Lookup string for GeradorSenha. A key character's 1-based position in it becomes that
    ''' character's numeric value. It is only filled at the end of Load, so GeradorSenha needs Load
    ''' to have run first.
    ''' </summary>
    Dim Tabela As String
    ''' <summary>
    ''' Works both ways. A caller can set it before the form loads so the date box is pre-filled.
    ''' GeradorSenha and FormClosing write the resulting date back here so it can be read after the
    ''' form closes.
    ''' </summary>
    Public DataLibera As String = ""

    ''' <summary>
    ''' Returns True when any LiberacaoSistemaForm is in Application.OpenForms, including this
    ''' instance once it is shown.
    ''' </summary>
    Public Function VerificaAbertura()

        Return If(Application.OpenForms.OfType(Of LiberacaoSistemaForm).Any(), True, False)

    End Function

    ''' <summary>
    ''' Order matters: the last saved record fills the company code before the date and focus are
    ''' set, and Tabela is assigned last.
    ''' </summary>
    Private Sub LiberacaoSistemaForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Normal 'Essa linha deixa a tela no modo Normal, pois se você abrí-la estando Maximizada, ela centralizará no meio da tela de forma Maximizada e ficará ruim
        Me.Location = New Point((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2) 'Essa linha serve para centralizar sua janela na tela de qualquer resolução, seja 800x600 ou superior.
        Me.Activate()
        ' Loads the most recent release record; Carregar copies only its Codigo to the screen.
        liberaSistema = (New LiberacaoSistemaBusiness).GetLast
        Carregar(liberaSistema)
        dataTextBox.Text = DataLibera
        loginTextBox.Focus()
        ' Both boxes are read-only for the user. The company code comes from the stored record and
        ' the date comes from GeradorSenha.
        empresaTextBox.Enabled = False
        dataTextBox.Enabled = False
        '
        ' PERMUTA
        '
        ' POSICAO:                  0123456789012345678
        ' PERMUTA DE LETRAS:        091627435ABCDEFGHIJ
        Tabela = "091627435ABCDEFGHIJ"
    End Sub

    ''' <summary>
    ''' When the record is Nothing, the company box keeps whatever text it already had.
    ''' </summary>
    Public Sub Carregar(liberaSistema As LiberacaoSistema)
        If Not liberaSistema Is Nothing Then
            empresaTextBox.Text = liberaSistema.Codigo
        End If

    End Sub

    ''' <summary>
    ''' Checks that the key is not empty and has exactly 8 characters. It then decodes the key into
    ''' a date and saves it only when the company code exists.
    ''' </summary>
    Private Sub salvarButton_Click(sender As Object, e As EventArgs) Handles salvarButton.Click
        Dim senha As String
        Dim verifica As Integer
        Dim retorno As Boolean
        If loginTextBox.Text = "" Then
            MsgBox("Informe a nova senha!", MsgBoxStyle.Information)
            loginTextBox.Focus()
            Exit Sub
        End If
        If Len(loginTextBox.Text) <> 8 Then
            MsgBox("A nova senha deve conter 8 caracteres!", MsgBoxStyle.Information)
            loginTextBox.Focus()
            Exit Sub
        End If

        senha = ""

        If loginTextBox.Text <> "" Then
            If Len(loginTextBox.Text) = 8 Then
                ' GeradorSenha returns "" after its Catch block, and that stops the save here.
                ' When decoding fails without an exception, it returns the previous DataLibera, so
                ' the save goes on.
                senha = GeradorSenha(empresaTextBox.Text, loginTextBox.Text)
                If senha = "" Then
                    Exit Sub
                End If
                dataTextBox.Text = senha
            End If
        End If

        ' The object sent to Updade carries only the typed key in Senha; no other property is set
        ' here.
        liberaSistema = AlimentaObjeto()
        verifica = (New LiberacaoSistemaBusiness).VerificaEmpresa(empresaTextBox.Text)
        ' retorno starts as False. When VerificaEmpresa returns 0 or less, no update runs and the
        ' error message is shown.
        If verifica > 0 Then
            retorno = (New LiberacaoSistemaBusiness).Updade(liberaSistema)
        End If
        If retorno = False Then
            MsgBox("Erro ao salvar!", MsgBoxStyle.Critical)
        Else
            MsgBox("Sistema liberado com sucesso até " + dataTextBox.Text + " !", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Builds a new record holding only the key text from loginTextBox.
    ''' </summary>
    Function AlimentaObjeto() As LiberacaoSistema
        Dim liberaSistema As New LiberacaoSistema()
        liberaSistema.Senha = loginTextBox.Text
        Return liberaSistema
    End Function


    ''' <summary>
    ''' Masks the date as dd/mm/yyyy while typing.
    ''' </summary>
    Private Sub dataTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim ascii As Short = Asc(e.KeyChar)
        ascii = Utils.SoNumeros(ascii, "")

        ' Utils.SoNumeros returning 0 means the key is rejected, so marking it handled stops it
        ' reaching the box.
        If ascii = 0 Then e.Handled = True

        ' A slash is appended once the text is 2 or 5 characters long, unless the key is backspace
        ' (8). For example, "12" plus a digit becomes "12/" and then the digit.
        If (Len(dataTextBox.Text) = 2 Or Len(dataTextBox.Text) = 5) And ascii <> 8 Then
            dataTextBox.Text = dataTextBox.Text & "/"
            dataTextBox.SelectionStart = Len(dataTextBox.Text) + 1

        End If
    End Sub

    ''' <summary>
    ''' Decodes the 8-character key into a dd/mm/yyyy date, writes it to DataLibera and dataTextBox,
    ''' and returns it. Any exception shows a message and returns "".
    ''' </summary>
    Function GeradorSenha(codempresa As String, chave As String)
        Try

            ' Definição das Variáveis
            Dim i As Integer = 0
            Dim sData As String = ""
            Dim tmpLogin As String = ""
            Dim sD01 As String = ""
            Dim sD02 As String = ""
            Dim sD03 As String = ""
            Dim sCriptoAL As Integer = 0
            Dim iDiaCript As Integer = 0
            Dim iMesCript As Integer = 0
            Dim iAnoCript As Integer = 0
            Dim anoCripto As Integer = 0
            Dim mesCripto As Integer = 0
            Dim diaCripto As Integer = 0
            Dim pParmCript As Integer = 0
            Dim empCripto As Integer = 0
            Dim tmpDiaCript As String = ""
            Dim tmpMesCript As String = ""
            Dim tmpAnoCript As String = ""
            Dim tmpDiaDesc As String = ""
            Dim tmpMesDesc As String = ""
            Dim tmpAnoDesc As String = ""
            Dim tmpChaveCript As String = ""
            Dim tmpChave As String = ""
            Dim sLoginCript As String = ""

            ' Leitura da Matriz
            ' Separa o LOGIN em Dependências de Sistema

20:         tmpDiaCript = Mid(chave, 1, 1)
            ' Each of the eight key positions is taken as a single character, starting with
            ' position 1 just above.
            tmpMesCript = Mid(chave, 2, 1)
            tmpAnoCript = Mid(chave, 3, 1)
            tmpDiaDesc = Mid(chave, 4, 1)
            tmpMesDesc = Mid(chave, 5, 1)
            tmpAnoDesc = Mid(chave, 6, 1)
            tmpChaveCript = Mid(chave, 7, 1)
            tmpChave = Mid(chave, 8, 1)

            ' Acha o Número Dia Criptografado no Vetor Tabela
            i = 1
            ' For each character, "8" gives 0 directly. Any other character gives its 1-based
            ' position in Tabela, found by scanning from position 1.
            If tmpDiaCript = "8" Then
                iDiaCript = 0
            Else
                Do
1:                  If tmpDiaCript = Mid(Tabela, i, 1) Then
                        iDiaCript = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            ' Acha o Número Mês Criptografado no Vetor Tabela
            i = 1
            If tmpMesCript = "8" Then
                iMesCript = 0
            Else
                Do
2:                  If tmpMesCript = Mid(Tabela, i, 1) Then
                        iMesCript = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            ' Acha o Número Ano Criptografado no Vetor Tabela
            i = 1
            If tmpAnoCript = "8" Then
                iAnoCript = 0
            Else
                Do
3:                  If tmpAnoCript = Mid(Tabela, i, 1) Then
                        iAnoCript = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            ' Acha o Número Dia Descriptografado no Vetor Tabela
            i = 1
            If tmpDiaDesc = "8" Then
                anoCripto = 0
            Else
                Do
4:                  If tmpDiaDesc = Mid(Tabela, i, 1) Then
                        anoCripto = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            ' Acha o Número Mês Descriptografado no Vetor Tabela
            i = 1
            If tmpMesDesc = "8" Then
                mesCripto = 0
            Else
                Do
5:                  If tmpMesDesc = Mid(Tabela, i, 1) Then
                        mesCripto = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            ' Acha o Número Ano Descriptografado no Vetor Tabela
            i = 1
            If tmpAnoDesc = "8" Then
                diaCripto = 0
            Else
                Do
6:                  If tmpAnoDesc = Mid(Tabela, i, 1) Then
                        diaCripto = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            ' Acha o Número da Chave Criptografada
            i = 1
            ' The value from key position 7 picks which of the decoded values is reduced by it in
            ' the step below.
            If tmpChaveCript = "8" Then
                pParmCript = 0
            Else
                Do
7:                  If tmpChaveCript = Mid(Tabela, i, 1) Then
                        pParmCript = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            i = 1
            If tmpChave = "8" Then
                empCripto = 0
            Else
                Do
8:                  If tmpChave = Mid(Tabela, i, 1) Then
                        empCripto = i
                        Exit Do
                    End If
                    i = i + 1
                Loop
            End If

            ' Destraverte o ano, mês e dia

            If pParmCript > 6 Then
                sCriptoAL = pParmCript - 6
            Else
                sCriptoAL = pParmCript
            End If

            ' Values above 6 wrap by subtracting 6. For example, position 7 decoding to 9 gives
            ' sCriptoAL 3, so the value from key position 3 is reduced by 9. Values 1 to 6 select
            ' positions 1 to 6 directly.
            If sCriptoAL = 1 Then
                iDiaCript = iDiaCript - pParmCript
            End If

            If sCriptoAL = 2 Then
                iMesCript = iMesCript - pParmCript
            End If

            If sCriptoAL = 3 Then
                iAnoCript = iAnoCript - pParmCript
            End If

            If sCriptoAL = 4 Then
                anoCripto = anoCripto - pParmCript
            End If

            If sCriptoAL = 5 Then
                mesCripto = mesCripto - pParmCript
            End If

            If sCriptoAL = 6 Then
                diaCripto = diaCripto - pParmCript
            End If

            If sCriptoAL = 7 Then
                pParmCript = pParmCript - pParmCript
            End If

            If sCriptoAL = 8 Then
                empCripto = empCripto - pParmCript
            End If

            ' Values below 10 are turned into two-character text with a leading "0". A value of 10
            ' or more leaves the original key character in place, and CInt on a letter below
            ' raises and is caught.
            If iDiaCript < 10 Then
                tmpDiaCript = "0" + CStr(iDiaCript)
            End If

            If iDiaCript < 10 Then
                tmpDiaCript = "0" + CStr(iDiaCript)
            End If

            If iDiaCript < 10 Then
                tmpMesCript = "0" + CStr(iMesCript)
            End If

            If iMesCript < 10 Then
                tmpMesCript = "0" + CStr(iMesCript)
            End If

            If iAnoCript < 10 Then
                tmpAnoCript = "0" + CStr(iAnoCript)
            End If

            If anoCripto < 10 Then
                tmpDiaDesc = "0" + CStr(anoCripto)
            End If

            If mesCripto < 10 Then
                tmpMesDesc = "0" + CStr(mesCripto)
            End If

            If diaCripto < 10 Then
                tmpAnoDesc = "0" + CStr(diaCripto)
            End If

            If pParmCript < 10 Then
                tmpChaveCript = "0" + CStr(pParmCript)
            End If

            If empCripto < 10 Then
                tmpChave = "0" + CStr(empCripto)
            End If

            sLoginCript = tmpDiaCript & tmpMesCript & tmpAnoCript & tmpDiaDesc & tmpMesDesc & tmpAnoDesc & tmpChaveCript & tmpChave

            ' DEFINIÇÃO DE D, M, A, H, C, C, C, C

            empCripto = CInt(tmpDiaCript)

            ' The values are read back into the variables in a different order. Key position 8
            ' goes to pParmCript, 7 to diaCripto, 6 to mesCripto, 5 to anoCripto, 4 to iAnoCript,
            ' 3 to iMesCript and 2 to iDiaCript.
            If tmpChave = "" Then
                pParmCript = 0
            Else
                pParmCript = CInt(tmpChave)
            End If

            If tmpChaveCript = "" Then
                diaCripto = 0
            Else
                diaCripto = CInt(tmpChaveCript)
            End If

            If tmpAnoDesc = "" Then
                mesCripto = 0
            Else
                mesCripto = CInt(tmpAnoDesc)
            End If

            If tmpMesDesc = "" Then
                anoCripto = 0
            Else
                anoCripto = CInt(tmpMesDesc)
            End If

            If tmpDiaDesc = "" Then
                iAnoCript = 0
            Else
                iAnoCript = CInt(tmpDiaDesc)
            End If

            If tmpAnoCript = "" Then
                iMesCript = 0
            Else
                iMesCript = CInt(tmpAnoCript)
            End If

            If tmpMesCript = "" Then
                iDiaCript = 0
            Else
                iDiaCript = CInt(tmpMesCript)
            End If

            ' DEFINIÇÃO DO ANO, MÊS E DIA

            sD01 = CStr(mesCripto) + CStr(diaCripto)
            ' CStr adds no leading zero. The day is built from key positions 6 and 7, the month
            ' from 4 and 5, and the two-digit year from 2 and 3. For example, 1 and 5 give day
            ' "15".
            sD02 = CStr(iAnoCript) + CStr(anoCripto)
            sD03 = CStr(iDiaCript) + CStr(iMesCript)

            ' Two-digit years above 60 are placed in the 1900s and the rest in the 2000s. For
            ' example, "75" becomes "1975" and "45" becomes "2045".
            If CDbl(sD03) > 60 Then
                sD03 = "19" + sD03
            Else
                sD03 = "20" + sD03
            End If

            ' The date is accepted when either the day is between 1 and 31 or the month is between
            ' 1 and 12.
            If (CDbl(sD01) > 0 And CDbl(sD01) <= 31) Or _
               (CDbl(sD02) > 0 And CDbl(sD02) <= 12) Then

                DataLibera = sD01 & "/" & sD02 & "/" & sD03
                dataTextBox.Text = DataLibera

                codempresa = CStr(pParmCript) & CStr(empCripto)

            Else
                MsgBox("Erro no login!", MsgBoxStyle.Information)
            End If
            ' On the error branch this returns DataLibera unchanged, which may still hold an
            ' earlier date.
            Return DataLibera

        Catch ex As Exception
            ' A non-digit reaching CInt or CDbl lands here. The function returns "", so
            ' salvarButton_Click stops before saving.
            MsgBox("Erro ao liberar sistema. Nova senha inválida!", MsgBoxStyle.Exclamation)
            loginTextBox.Focus()
            Return ""
        End Try
    End Function

    Private Sub LiberacaoSistemaForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Copies the shown date into DataLibera so the caller can read it after the form closes.
        DataLibera = dataTextBox.Text
    End Sub


End Class

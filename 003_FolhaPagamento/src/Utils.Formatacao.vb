Imports System.Net.Mail
Imports System.Runtime.ExceptionServices
Imports System.IO
Imports System.ServiceProcess
Imports System.Drawing.Printing
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Management
Imports System.Security.Cryptography

Partial Public Class Utils

#Region "Textos"
    ''' <summary>
    ''' Removes punctuation from document numbers, e.g. "12.345.678/0001-90" becomes
    ''' "12345678000190".
    ''' </summary>
    Public Shared Function ClearDoc(text As String) As String
        Dim extraCaracteres As String = ".-,/_()[]""''"
        Dim insertCaracteres As String = ""

        For Index = 0 To extraCaracteres.Length - 1
            text = text.Replace(extraCaracteres(Index).ToString(), insertCaracteres)
        Next
        Return text
    End Function
    Public Shared Function ClearString(text As String, inputString As String) As String
        Dim insertCaracteres As String = ""

        For Index = 0 To inputString.Length - 1
            text = text.Replace(inputString(Index).ToString(), insertCaracteres)
        Next
        Return text
    End Function
    Public Shared Function RemoveAcent(text As String) As String
        ' Both strings are paired by position and must stay the same length (46 each), or a
        ' character maps to the wrong letter or the index runs past the end.
        Dim extraCaracteres As String = "ÄÅÁÂÀÃäáâàãÉÊËÈéêëèÍÎÏÌíîïìÖÓÔÒÕöóôòõÜÚÛüúûùÇç"
        Dim insertCaracteres As String = "AAAAAAaaaaaEEEEeeeeIIIIiiiiOOOOOoooooUUUuuuuCc"

        For Index = 0 To extraCaracteres.Length - 1
            text = text.Replace(extraCaracteres(Index).ToString(), insertCaracteres(Index).ToString())
        Next
        Return text
    End Function
    ''' <summary>
    ''' Keeps only the characters listed in the mask, in their original order. Exactly "file"
    ''' (case-sensitive) selects the narrower set without space, º, ª, / or |; any other flag uses
    ''' the wider one.
    ''' </summary>
    Public Shared Function FiltraCaracteres(text As String, flag As String) As String
        Dim mascaraNome As String = ""
        If flag = "file" Then
            mascaraNome = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz-_ÄÅÁÂÀÃäáâàãÉÊËÈéêëèÍÎÏÌíîïìÖÓÔÒÕöóôòõÜÚÛüúûùÇç."
        Else
            mascaraNome = "0123456789 ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyzºª/|-_ÄÅÁÂÀÃäáâàãÉÊËÈéêëèÍÎÏÌíîïìÖÓÔÒÕöóôòõÜÚÛüúûùÇç."
        End If

        Dim insertCaracteres As String = ""
        For index = 0 To text.Length - 1
            For posicao = 0 To mascaraNome.Length - 1
                If text(index) = mascaraNome(posicao) Then
                    insertCaracteres += text(index).ToString()
                    GoTo Proximo
                End If
            Next
Proximo:
        Next

        Return insertCaracteres
    End Function
    Public Shared Function Right(value As String, length As Integer)
        ' Throws when length exceeds the string's length.
        Return value.Substring(value.Length - length)
    End Function
    Public Shared Function Left(value As String, length As Integer)
        Return value.Substring(0, length)
    End Function
    Public Shared Function ExtrairNumero(ByVal str As String) As String
        ' Recebe uma string e retorna apenas os números
        Dim onlynumbers As String

        ' This method uses LINQ statements.
        onlynumbers = New String(str.Where(AddressOf Char.IsNumber).ToArray())

        Return onlynumbers.ToString()
    End Function
    Public Shared Function ExtrairLetra(ByVal str As String) As String
        ' Recebe uma string e retorna apenas as letras
        Dim onlynumbers As String

        ' This method uses LINQ statements.
        onlynumbers = New String(str.Where(AddressOf Char.IsLetter).ToArray())

        Return onlynumbers.ToString()
    End Function
#End Region

#Region "Controles"
    Public Shared Sub TextBoxMoeda(ByRef txt As TextBox)
        Dim strNumero As String = String.Empty
        Dim dblNumero As Double = 0

        Try

            ' Both "," and "." are stripped, so the digits are rebuilt whatever the culture's
            ' separators are. Each keystroke shifts the digits left: "0.005" becomes "0005", then
            ' "005", which is 5 / 100 = 0.05.
            strNumero = txt.Text.Replace(",", "").Replace(".", "")
            If strNumero.Equals("") Then strNumero = "000"

            strNumero = strNumero.PadLeft(3, "0"c)

            ' Drops only one leading zero per call, which is enough when this runs after every
            ' typed character.
            If strNumero.Length > 3 And strNumero.Substring(0, 1) = "0" Then
                strNumero = strNumero.Substring(1, strNumero.Length - 1)
            End If

            ' A non-digit typed character or a digit string too long for Decimal throws here and
            ' is shown in the message box, leaving the text unchanged.
            dblNumero = Convert.ToDecimal(strNumero) / 100

            txt.Text = String.Format("{0:N2}", dblNumero)
            ' Moves the caret to the end so the next digit is appended.
            txt.SelectionStart = txt.Text.Length

        Catch ex As Exception
            MessageBox.Show(ex.Message, "TextBoxMoeda")
        End Try

    End Sub
    Public Shared Sub TextBoxMoedaDecimal3Casas(ByRef txt As TextBox)
        Dim strNumero As String = String.Empty
        Dim dblNumero As Double = 0

        Try

            strNumero = txt.Text.Replace(",", "").Replace(".", "")
            If strNumero.Equals("") Then strNumero = "0000"

            strNumero = strNumero.PadLeft(4, "0")

            ' Same scheme as TextBoxMoeda with three decimals: "0.0005" becomes "0005", then 5 /
            ' 1000 = 0.005.
            If strNumero.Length > 4 And strNumero.Substring(0, 1) = "0" Then
                strNumero = strNumero.Substring(1, strNumero.Length - 1)
            End If

            dblNumero = Convert.ToDecimal(strNumero) / 1000

            txt.Text = String.Format("{0:N3}", dblNumero)
            txt.SelectionStart = txt.Text.Length

        Catch ex As Exception
            MessageBox.Show(ex.Message, "TextBoxPorcentagem")
        End Try

    End Sub
    Public Shared Sub TextBoxMoedaDecimal4Casas(ByRef txt As TextBox)
        Dim strNumero As String = String.Empty
        Dim dblNumero As Double = 0

        Try

            strNumero = txt.Text.Replace(",", "").Replace(".", "")
            If strNumero.Equals("") Then strNumero = "00000"

            strNumero = strNumero.PadLeft(5, "0")

            ' Same scheme with four decimals: "00005" stays five digits, giving 5 / 10000 =
            ' 0.0005.
            If strNumero.Length > 5 And strNumero.Substring(0, 1) = "0" Then
                strNumero = strNumero.Substring(1, strNumero.Length - 1)
            End If

            dblNumero = Convert.ToDecimal(strNumero) / 10000

            txt.Text = String.Format("{0:N4}", dblNumero)
            txt.SelectionStart = txt.Text.Length

        Catch ex As Exception
            MessageBox.Show(ex.Message, "TextBoxValor")
        End Try

    End Sub
    ''' <summary>
    ''' Sets a register screen's toolbar and frame for the state of its record: Inicio (browsing)
    ''' enables every button but Salvar and Cancelar and shows the frame; Editar enables only Salvar
    ''' and Cancelar and hides the frame. The screen's own Trava adjusts single buttons afterwards.
    ''' </summary>
    Public Shared Sub Trava(ByVal barra As ToolStrip, ByVal botoes As EnumHelper.Botoes, ByVal frame As Object, Optional ByVal frame2 As Object = Nothing)
        Dim editar As Boolean = (botoes = EnumHelper.Botoes.Editar)
        If barra IsNot Nothing Then
            For Each item As ToolStripItem In barra.Items
                If TypeOf item Is ToolStripSeparator Then Continue For
                ' Salvar and Cancelar (salvarButton, salvarHistoricoButton...) work while editing.
                item.Enabled = (LCase(item.Name).StartsWith("salvar") Or LCase(item.Name).StartsWith("cancelar")) = editar
            Next
        End If
        If frame IsNot Nothing Then frame.Visible = Not editar
        If frame2 IsNot Nothing Then frame2.Visible = Not editar
    End Sub

    ''' <summary>
    ''' The same lock for a screen's second toolbar (history, base, subelement), whose states
    ''' (BotoesHistorico, BotoesBase) have the values of Botoes.
    ''' </summary>
    Public Shared Sub TravaHistorico(ByVal barra As ToolStrip, ByVal botoes As Object, Optional ByVal frame As Object = Nothing)
        Trava(barra, CType(CInt(botoes), EnumHelper.Botoes), frame)
    End Sub

    ''' <summary>
    ''' Empties the input controls inside a container, nested boxes included: text boxes get "",
    ''' combo boxes lose their selection and check boxes are unchecked. The control passed as
    ''' excecao (or Nothing) keeps its value.
    ''' </summary>
    Public Shared Sub Limpar(ByVal container As Control, ByVal excecao As Object)
        If container Is Nothing Then Return
        For Each c As Control In container.Controls
            If c Is excecao Then Continue For
            If TypeOf c Is TextBoxBase Then
                c.Text = ""
            ElseIf TypeOf c Is System.Windows.Forms.ComboBox Then
                CType(c, System.Windows.Forms.ComboBox).SelectedIndex = -1
                If CType(c, System.Windows.Forms.ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then c.Text = ""
            ElseIf TypeOf c Is CheckBox Then
                CType(c, CheckBox).Checked = False
            End If
            If c.HasChildren Then Limpar(c, excecao)
        Next
    End Sub

    ''' <summary>
    ''' Date mask for a text box's TextChanged: keeps the first 8 digits and writes them as
    ''' dd/MM/yyyy while they are typed ("25032024" shows "25/03/2024").
    ''' </summary>
    Public Shared Sub TextBoxData(ByVal txt As TextBox)
        If txt Is Nothing Then Return
        Dim digitos As String = ExtrairNumero(txt.Text)
        If digitos.Length > 8 Then digitos = digitos.Substring(0, 8)
        Dim data As String = digitos
        If digitos.Length > 4 Then
            data = digitos.Substring(0, 2) & "/" & digitos.Substring(2, 2) & "/" & digitos.Substring(4)
        ElseIf digitos.Length > 2 Then
            data = digitos.Substring(0, 2) & "/" & digitos.Substring(2)
        End If
        If data <> txt.Text Then
            txt.Text = data
            txt.SelectionStart = txt.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' Validating of an hour box: "1230" or "12:30" is written back as "12:30" and accepted; a
    ''' blank box is accepted; anything that is not a time from 00:00 to 23:59 returns False.
    ''' </summary>
    Public Shared Function FormatTime(ByVal txt As TextBox) As Boolean
        If Trim(txt.Text) = "" Then Return True
        Dim digitos As String = ExtrairNumero(txt.Text)
        If digitos.Length <> 4 Or txt.Text.Replace(":", "").Length <> 4 Then Return False
        If CInt(digitos.Substring(0, 2)) > 23 Or CInt(digitos.Substring(2, 2)) > 59 Then Return False
        txt.Text = digitos.Substring(0, 2) & ":" & digitos.Substring(2, 2)
        Return True
    End Function
    ''' <summary>
    ''' Shows a check's report of inconsistencies in a window of its own, with Salvar to keep it as
    ''' a text file (the reports ask the user to save them before closing).
    ''' </summary>
    Public Shared Sub RelatorioInconsistencia(ByVal texto As String)
        Using janela As New Form, caixa As New TextBox, salvar As New Button
            janela.Text = "Relatório de Inconsistências"
            janela.Size = New Size(700, 500)
            janela.StartPosition = FormStartPosition.CenterScreen
            caixa.Multiline = True
            caixa.ReadOnly = True
            caixa.ScrollBars = ScrollBars.Both
            caixa.Dock = DockStyle.Fill
            caixa.Font = New Font(FontFamily.GenericMonospace, 9)
            caixa.Text = Replace(Replace(texto, vbCrLf, vbLf), vbLf, vbCrLf)
            salvar.Text = "Salvar"
            salvar.Dock = DockStyle.Bottom
            AddHandler salvar.Click, Sub()
                                         Using dialogo As New SaveFileDialog
                                             dialogo.Filter = "Texto (*.txt)|*.txt"
                                             dialogo.FileName = "Inconsistencias.txt"
                                             If dialogo.ShowDialog(janela) = DialogResult.OK Then File.WriteAllText(dialogo.FileName, caixa.Text)
                                         End Using
                                     End Sub
            janela.Controls.Add(caixa)
            janela.Controls.Add(salvar)
            janela.ShowDialog()
        End Using
    End Sub

#End Region

#Region "Funções"
    ''' <summary>
    ''' Formats an amount with the given number of decimal places and no thousands separator, in the
    ''' current culture (1234.5 with 2 gives "1234,50" in pt-BR). Nothing, DBNull or "" count as 0.
    ''' </summary>
    Public Shared Function FormatDecimal(ByVal valor As Object, ByVal casas As Integer) As String
        If valor Is Nothing OrElse IsDBNull(valor) OrElse Trim(valor.ToString) = "" Then valor = 0
        Return FormatNumber(CDec(valor), casas, TriState.True, TriState.False, TriState.False)
    End Function

    ''' <summary>
    ''' KeyPress filter: returns the key code for a digit (48-57), Backspace (8) or a character of
    ''' outros, and 0 for any other key, which the caller then discards.
    ''' </summary>
    Public Shared Function SoNumeros(ByVal KeyAscii As Integer, ByVal outros As String) As Integer
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 8 Then Return KeyAscii
        If outros <> "" AndAlso KeyAscii > 0 AndAlso InStr(outros, Chr(KeyAscii)) > 0 Then Return KeyAscii
        Return 0
    End Function

    ''' <summary>
    ''' KeyPress filter for amounts: digits and Backspace, and one decimal separator ("," or ".")
    ''' while the box (sender) holds none yet. Returns 0 for a key to discard.
    ''' </summary>
    Public Shared Function SoDecimal(ByVal KeyAscii As Integer, ByVal sender As Object) As Integer
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 8 Then Return KeyAscii
        If KeyAscii = 44 Or KeyAscii = 46 Then
            Dim texto As String = ""
            If TypeOf sender Is Control Then texto = CType(sender, Control).Text
            If InStr(texto, ",") = 0 And InStr(texto, ".") = 0 Then Return KeyAscii
        End If
        Return 0
    End Function

    ''' <summary>
    ''' KeyPress filter for a date box (sender): digits, Backspace and "/" while the box holds fewer
    ''' than 10 characters. Returns 0 for a key to discard.
    ''' </summary>
    Public Shared Function SoData(ByVal sender As Object, ByVal KeyAscii As Integer) As Integer
        If KeyAscii = 8 Then Return KeyAscii
        If TypeOf sender Is Control AndAlso Len(CType(sender, Control).Text) >= 10 Then Return 0
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 47 Then Return KeyAscii
        Return 0
    End Function

    ''' <summary>
    ''' KeyPress filter for an hour box ("12:30"): digits and Backspace, and ":" after the two
    ''' hour digits. Returns 0 for a key to discard.
    ''' </summary>
    Public Shared Function SoHora(ByVal KeyAscii As Integer, ByVal texto As String) As Integer
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 8 Then Return KeyAscii
        If KeyAscii = 58 And Len(texto) = 2 Then Return KeyAscii
        Return 0
    End Function

    ''' <summary>
    ''' Checks a CNPJ's two check digits; punctuation is ignored ("11.222.333/0001-81" is valid).
    ''' Fourteen equal digits or any other length are invalid.
    ''' </summary>
    Public Shared Function ValidaCNPJ(ByVal CNPJ As String) As Boolean
        Dim digitos As String = ExtrairNumero(If(CNPJ, ""))
        If digitos.Length <> 14 OrElse digitos = New String(digitos(0), 14) Then Return False
        Dim pesos As String = "6543298765432"
        For d = 0 To 1
            Dim soma As Integer = 0
            For i = 0 To 11 + d
                soma += Val(digitos(i)) * Val(pesos(i + 1 - d))
            Next
            Dim resto As Integer = soma Mod 11
            Dim digito As Integer = If(resto < 2, 0, 11 - resto)
            If digito <> Val(digitos(12 + d)) Then Return False
        Next
        Return True
    End Function

    Public Shared Function FormataCNPJ(CNPJ As String) As String
        Dim resultado As String
        If (Not CNPJ = "") Then
            ' Input must be digits only, e.g. cleaned by ClearDoc, or Convert throws. The format
            ' restores leading zeros: "11222333000181" gives "11.222.333/0001-81". Empty input
            ' returns Nothing.
            resultado = Convert.ToUInt64(CNPJ).ToString("00\.000\.000\/0000\-00")
        Else
        End If
        Return resultado
    End Function
    Public Shared Function FormataCPF(CPF As String) As String
        Dim resultado As String
        If (Not CPF = "") Then
            ' Digits only; empty input returns Nothing.
            resultado = Convert.ToUInt64(CPF).ToString("000\.000\.000\-00")
        Else
        End If
        Return resultado
    End Function
    Public Shared Function FormataNIS(NIS As String) As String
        Dim resultado As String
        If (Not NIS = "") Then
            resultado = Convert.ToUInt64(NIS).ToString("000\.00000\.00\-0")
        Else
        End If
        Return resultado
    End Function
    ''' <summary>
    ''' Only "1" to "12" are matched; "01" or any other value is returned unchanged.
    ''' </summary>
    Public Shared Function BuscaMes(mes As String)
        Select Case mes
            Case "1"
                mes = "Janeiro"
            Case "2"
                mes = "Fevereiro"
            Case "3"
                mes = "Março"
            Case "4"
                mes = "Abril"
            Case "5"
                mes = "Maio"
            Case "6"
                mes = "Junho"
            Case "7"
                mes = "Julho"
            Case "8"
                mes = "Agosto"
            Case "9"
                mes = "Setembro"
            Case "10"
                mes = "Outubro"
            Case "11"
                mes = "Novembro"
            Case "12"
                mes = "Dezembro"
        End Select
        Return mes
    End Function
    Public Shared Function BuscaDiaSemana()
        Dim diaSemana As String = ""
        ' With Sunday as first day, Weekday returns 1 for Sunday through 7 for Saturday.
        Dim numeroDoDia As Integer = Microsoft.VisualBasic.DateAndTime.Weekday(Date.Now, _
        Microsoft.VisualBasic.FirstDayOfWeek.Sunday)
        If numeroDoDia = 1 Then
            diaSemana = "Domingo"
        ElseIf numeroDoDia = 2 Then
            diaSemana = "SegundaFeira"
        ElseIf numeroDoDia = 3 Then
            diaSemana = "TerçaFeira"
        ElseIf numeroDoDia = 4 Then
            diaSemana = "QuartaFeira"
        ElseIf numeroDoDia = 5 Then
            diaSemana = "QuintaFeira"
        ElseIf numeroDoDia = 6 Then
            diaSemana = "SextaFeira"
        ElseIf numeroDoDia = 7 Then
            diaSemana = "Sábado"
        End If

        Return diaSemana
    End Function
#End Region

End Class

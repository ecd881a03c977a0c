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
    Public Shared Function ThugLife(text As String, flag As String) As String
        Dim mascaraNome As String = ""
        If flag = "file" Then
            mascaraNome = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz-_ÄÅÁÂÀÃäáâàãÉÊËÈéêëèÍÎÏÌíîïìÖÓÔÒÕöóôòõÜÚÛüúûùÇç."
        Else
            mascaraNome = "0123456789 ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyzºª/|-_ÄÅÁÂÀÃäáâàãÉÊËÈéêëèÍÎÏÌíîïìÖÓÔÒÕöóôòõÜÚÛüúûùÇç."
        End If

        Dim insertCaracteres As String = ""
        For index = 0 To text.Length - 1
            For Focus = 0 To mascaraNome.Length - 1
                If text(index) = mascaraNome(Focus) Then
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
#End Region

#Region "Funções"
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

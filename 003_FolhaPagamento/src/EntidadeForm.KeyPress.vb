Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

#Region "KeyPress"

    ''' <summary>
    ''' Template for the decimal boxes. The key code goes through Utils.SoDecimal together with the
    ''' box itself. A result of 0 rejects the key. Any other result lets the original character
    ''' through unchanged.
    ''' </summary>
    Private Sub tabPrevAliq2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevAliq2TextBox.KeyPress
        Dim Caracter As Short
        ' Asc yields an Integer. It is narrowed to Short here because that is the type handed to
        ' the filter and compared against 0 below.
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        ' Zero is the only rejection signal. Setting Handled keeps the character out of the box's
        ' Text. A nonzero result is never written back to e.KeyChar, so the filter can only block
        ' a key, not replace it with another.
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Deduction box of bracket row 2. It uses the same decimal filter as its rate box, so a change
    ''' to SoDecimal affects both.
    ''' </summary>
    Private Sub tabPrevDed2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevDed2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Bracket row 3 starts here. Each row is a Renda, Aliq and Ded box, and all three share the
    ''' same decimal filter.
    ''' </summary>
    Private Sub tabPrevRenda3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevRenda3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabPrevAliq3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevAliq3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabPrevDed3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevDed3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Bracket row 4, the last row of the tabPrev group. It follows the same three-box pattern as
    ''' rows 2 and 3.
    ''' </summary>
    Private Sub tabPrevRenda4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevRenda4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabPrevAliq4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevAliq4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabPrevDed4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabPrevDed4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Family allowance boxes come in Renda/Valor pairs. There are two pairs for INSS and two for
    ''' RPPS, and all eight take decimal input through the same filter.
    ''' </summary>
    Private Sub salFamRenda1INSSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamRenda1INSSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salFamValor1INSSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamValor1INSSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salFamRenda2INSSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamRenda2INSSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salFamValor2INSSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamValor2INSSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The RPPS pairs repeat the INSS pattern exactly. Changing the rule for one scheme means
    ''' editing these four handlers separately.
    ''' </summary>
    Private Sub salFamRenda1RPPSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamRenda1RPPSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salFamValor1RPPSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamValor1RPPSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salFamRenda2RPPSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamRenda2RPPSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salFamValor2RPPSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salFamValor2RPPSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The FMSS ceiling and percentage both take decimal input. Neither handler moves focus on
    ''' Enter.
    ''' </summary>
    Private Sub tetoFMSSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tetoFMSSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub percFMSSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles percFMSSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' IRRF table rows 1 to 4 each have a Renda, Aliq and Ded box. All twelve handlers are
    ''' identical apart from the control they handle.
    ''' </summary>
    Private Sub tabIRRFRenda1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFRenda1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFAliq1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFAliq1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFDed1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFDed1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFRenda2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFRenda2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFAliq2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFAliq2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFDed2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFDed2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFRenda3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFRenda3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFAliq3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFAliq3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFDed3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFDed3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFRenda4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFRenda4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFAliq4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFAliq4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub tabIRRFDed4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tabIRRFDed4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The single-value boxes from here to tetoConstitucionalTextBox all use the decimal filter.
    ''' </summary>
    Private Sub tetoIsencaoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tetoIsencaoTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub descAcima65TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles descAcima65TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub valorMinimoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles valorMinimoTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub deducaoDependenteTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles deducaoDependenteTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salMinFederalTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salMinFederalTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub salarioEsposaTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles salarioEsposaTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub pisoSalarialTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles pisoSalarialTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Hours per month goes through the decimal filter rather than SoNumeros, so its filter
    ''' receives the box as well as the key.
    ''' </summary>
    Private Sub horasMesTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles horasMesTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Of the KeyPress handlers here, only this one, limiteAnosTextBox and porcAnuenioTextBox turn
    ''' Enter into Tab. The other boxes leave Enter to the filter alone.
    ''' </summary>
    Private Sub tetoConstitucionalTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tetoConstitucionalTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
        ' The check reads e.KeyChar again instead of Caracter. Caracter now holds the filter's
        ' result, which is 0 whenever the key was rejected. 13 is the carriage return that Enter
        ' produces.
        If Asc(e.KeyChar) = 13 Then
            ' SendKeys queues the Tab, so focus moves only after this handler returns. It goes to
            ' the next control in tab order, so reordering TabIndex values changes where Enter
            ' lands.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Integer-only box. SoNumeros receives an empty string instead of the box, so its decision
    ''' cannot depend on what is already typed here.
    ''' </summary>
    Private Sub diasAuxilioDoencaRPPSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles diasAuxilioDoencaRPPSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The RGPS day count uses the same integer filter as the RPPS box above.
    ''' </summary>
    Private Sub diasAuxilioDoencaRGPSTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles diasAuxilioDoencaRGPSTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub verbaPrefeitoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles verbaPrefeitoTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The three verba boxes from here on pass the box to SoDecimal. They accept the same keys as
    ''' one another.
    ''' </summary>
    Private Sub verbaVicePrefeitoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles verbaVicePrefeitoTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub verbaPresidenteCamaraTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles verbaPresidenteCamaraTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub verbaVereadorTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles verbaVereadorTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' topoTextBox and esquerdaTextBox use the decimal filter like the value boxes.
    ''' </summary>
    Private Sub topoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles topoTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub esquerdaTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles esquerdaTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Service-time boxes mix two kinds of filter. Start and year limits are integer-only, and only
    ''' the percentage boxes take decimal input.
    ''' </summary>
    Private Sub inicioTempoServicoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles inicioTempoServicoTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Integer-only box that also advances on Enter. The filter runs first, and the Enter test
    ''' below does not use its result.
    ''' </summary>
    Private Sub limiteAnosTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles limiteAnosTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
        ' Same Enter-to-Tab step as tetoConstitucionalTextBox. The destination follows tab order,
        ' not a named control.
        If Asc(e.KeyChar) = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' sextaParteQuantAnosTextBox counts years and takes integers only. Its percentage partner,
    ''' sextaPartePorcTextBox, is filtered as decimal.
    ''' </summary>
    Private Sub sextaParteQuantAnosTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles sextaParteQuantAnosTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub sextaPartePorcTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles sextaPartePorcTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Percentage box filtered as decimal, and it also sends Tab on Enter. Its Enter step is
    ''' independent of whether the filter set Handled.
    ''' </summary>
    Private Sub porcAnuenioTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles porcAnuenioTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
        ' Here too the raw key is re-read, because Caracter may already be 0 after filtering.
        If Asc(e.KeyChar) = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' anuenioLimiteAnosTextBox and anuenioLimiteFaltasTextBox are integer-only. Neither passes the
    ''' box to its filter.
    ''' </summary>
    Private Sub anuenioLimiteAnosTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles anuenioLimiteAnosTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub anuenioLimiteFaltasTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles anuenioLimiteFaltasTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Health plan bands are four rows of four boxes: plaIndRenda, plaIndPorc, plaIndividual and
    ''' plaFamiliar. All sixteen use the decimal filter.
    ''' </summary>
    Private Sub plaIndRenda1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndRenda1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndPorc1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndPorc1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndividual1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndividual1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaFamiliar1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaFamiliar1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Row 2 of the plan bands. It has the same four-box layout and filter as row 1.
    ''' </summary>
    Private Sub plaIndRenda2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndRenda2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndPorc2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndPorc2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndividual2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndividual2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaFamiliar2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaFamiliar2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Row 3 of the plan bands repeats the pattern unchanged.
    ''' </summary>
    Private Sub plaIndRenda3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndRenda3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndPorc3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndPorc3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndividual3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndividual3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaFamiliar3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaFamiliar3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Row 4 is the last row of plan bands. No box in the grid moves focus on Enter.
    ''' </summary>
    Private Sub plaIndRenda4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndRenda4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndPorc4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndPorc4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaIndividual4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaIndividual4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub plaFamiliar4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles plaFamiliar4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The standalone plan values, planoIndividualTextBox and planoFamiliarTextBox, also take
    ''' decimal input.
    ''' </summary>
    Private Sub planoIndividualTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles planoIndividualTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub planoFamiliarTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles planoFamiliarTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The age boxes idade1 to idade4 are integer-only. Each pairs by number with a deducaoIdade
    ''' box filtered as decimal.
    ''' </summary>
    Private Sub idade1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles idade1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub idade2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles idade2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub idade3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles idade3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub idade4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles idade4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Age deduction 1 is the decimal partner of idade1TextBox. The other three follow the same
    ''' numbering.
    ''' </summary>
    Private Sub deducaoIdade1TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles deducaoIdade1TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub deducaoIdade2TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles deducaoIdade2TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub deducaoIdade3TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles deducaoIdade3TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub deducaoIdade4TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles deducaoIdade4TextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        'Utilizando a propriedade Text da TextBox
        Caracter = Utils.SoDecimal(Caracter, sender) 'Se quiser apenas numeros inteiros, utilize a funcao SoNumeros
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This box has both a KeyPress and a KeyDown handler. KeyPress admits digits only, through
    ''' SoNumeros with no reference to the box. KeyDown handles Enter.
    ''' </summary>
    Private Sub cnpjTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cnpjTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Company code box, integer-only with the same call shape as the CNPJ box.
    ''' </summary>
    Private Sub codigoEmpresaTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles codigoEmpresaTextBox.KeyPress
        Dim Caracter As Short
        Caracter = CShort(Asc(e.KeyChar))
        Caracter = Utils.SoNumeros(Caracter, "")
        If Caracter = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter is caught on KeyDown, which fires before KeyPress. Focus goes straight to cnpjTextBox
    ''' by name, so this jump ignores tab order.
    ''' </summary>
    Private Sub razaoSocialTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles razaoSocialTextBox.KeyDown
        ' Only Enter is acted on. Every other key passes through with no effect from this handler.
        If e.KeyCode = Keys.Enter Then
            cnpjTextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the CNPJ box ends the entry sequence by moving to the toolbar's save item instead
    ''' of the next box.
    ''' </summary>
    Private Sub cnpjTextBox_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cnpjTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A ToolStripButton is a ToolStripItem, not a control, so it cannot take focus itself.
            ' The strip gets focus first so that the keys that follow reach the strip instead of
            ' the text box.
            botoesToolStrip.Focus()
            ' With the strip focused, Select marks the save item as the current one. If the two
            ' calls were swapped, the selection would be set while focus was still in the text
            ' box.
            salvarButton.Select()
        End If
    End Sub

#End Region


End Class

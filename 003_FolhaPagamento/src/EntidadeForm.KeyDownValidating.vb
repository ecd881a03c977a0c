' Moves keyboard focus along fixed paths when Enter is pressed, and reformats numeric text boxes
' to two decimals when they lose focus. The KeyDown handlers form chains: the tabPrev table's four
' bands in Renda, Aliq, Ded order, then the salFam rows, the FMSS ceiling fields and two check
' boxes, and separately the tabIRRF table's four bands followed by its single-value fields. Each
' Validating handler replaces non-numeric text with zero and then passes the text through
' FormatNumber. The two sets of handlers work together because calling Focus on the next control
' makes the current one lose focus, which raises its Validating event. So pressing Enter both
' advances the cursor and formats the field being left.
Imports System.Data.SqlClient
Imports Business
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports EO.WebBrowser.DOM
Imports System.ComponentModel
Imports FolhaPagamento.BasicFunctions


Partial Public Class EntidadeForm
    Inherits System.Windows.Forms.Form

#Region "Event Handling"

    '----------
    ' Keydown
    '----------
    Private Sub tabPrevRenda1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevRenda1TextBox.KeyDown
        ' Only Enter is acted on and any other key is ignored here; e.Handled and
        ' e.SuppressKeyPress stay unset, so this handler does not swallow the keystroke.
        If e.KeyCode = Keys.Enter Then
            ' Leaving this box raises tabPrevRenda1TextBox_Validating when CausesValidation keeps
            ' its default value, so the income is formatted before the cursor reaches the first
            ' band's rate.
            tabPrevAliq1TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Band two is entered from tabPrevDed1TextBox, so each band is filled completely in Renda,
    ''' Aliq, Ded order before the next band starts.
    ''' </summary>
    Private Sub tabPrevRenda2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevRenda2TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevAliq2TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Inside a band, the rate field always hands over to the deduction field with the same band
    ''' number.
    ''' </summary>
    Private Sub tabPrevAliq1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevAliq1TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevDed1TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The last field of band one jumps to the first field of band two, joining the rows into one
    ''' continuous Enter path.
    ''' </summary>
    Private Sub tabPrevDed1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevDed1TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevRenda2TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' This is the same rate-to-deduction step as in band one.
    ''' </summary>
    Private Sub tabPrevAliq2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevAliq2TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevDed2TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Band two's deduction leads into band three's income, keeping the row-by-row order.
    ''' </summary>
    Private Sub tabPrevDed2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevDed2TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevRenda3TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Band three repeats the pattern: Renda goes to Aliq.
    ''' </summary>
    Private Sub tabPrevRenda3TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevRenda3TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevAliq3TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Aliq goes to Ded within band three.
    ''' </summary>
    Private Sub tabPrevAliq3TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevAliq3TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevDed3TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The last field of band three opens band four.
    ''' </summary>
    Private Sub tabPrevDed3TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevDed3TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevRenda4TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Band four is the last tabPrev band on this path.
    ''' </summary>
    Private Sub tabPrevRenda4TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevRenda4TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevAliq4TextBox.Focus()
        End If
    End Sub
    Private Sub tabPrevAliq4TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevAliq4TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabPrevDed4TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After the last tabPrev deduction, the path leaves the table and continues with the salFam
    ''' INSS rows.
    ''' </summary>
    Private Sub tabPrevDed4TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabPrevDed4TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salFamRenda1INSSTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The salFam INSS fields alternate Renda and Valor: Renda1, Valor1, Renda2, Valor2.
    ''' </summary>
    Private Sub salFamRenda1INSSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salFamRenda1INSSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salFamValor1INSSTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The first INSS Valor leads to the second INSS Renda, so both rows are walked in order.
    ''' </summary>
    Private Sub salFamValor1INSSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salFamValor1INSSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salFamRenda2INSSTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The RPPS rows below follow the same Renda-then-Valor pattern as the INSS rows.
    ''' </summary>
    Private Sub salFamRenda2INSSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salFamRenda2INSSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salFamValor2INSSTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' This chain walks Renda1, Valor1, Renda2 and Valor2 of the RPPS rows in that order.
    ''' </summary>
    Private Sub salFamRenda1RPPSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salFamRenda1RPPSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salFamValor1RPPSTextBox.Focus()
        End If
    End Sub
    Private Sub salFamValor1RPPSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salFamValor1RPPSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salFamRenda2RPPSTextBox.Focus()
        End If
    End Sub
    Private Sub salFamRenda2RPPSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salFamRenda2RPPSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            salFamValor2RPPSTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After the second RPPS Valor, the path goes to tetoFMSSTextBox and then through two check
    ''' boxes.
    ''' </summary>
    Private Sub salFamValor2RPPSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles salFamValor2RPPSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tetoFMSSTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from a text field to a check box, and the check box's own KeyDown handler
    ''' carries the path further.
    ''' </summary>
    Private Sub tetoFMSSTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tetoFMSSTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            RPPSAcimaTetoCheckBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' On a check box, Enter only moves focus; this handler does not change the Checked state.
    ''' </summary>
    Private Sub RPPSAcimaTetoCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RPPSAcimaTetoCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tetoINSSCheckBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The path returns to a text field, percFMSSTextBox, which is formatted by its Validating
    ''' handler like the other amounts.
    ''' </summary>
    Private Sub tetoINSSCheckBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tetoINSSCheckBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            percFMSSTextBox.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The tabIRRF table uses its own Enter path, with the same four bands and Renda, Aliq, Ded
    ''' order as the tabPrev table.
    ''' </summary>
    Private Sub tabIRRFRenda1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFRenda1TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFAliq1TextBox.Focus()
        End If
    End Sub
    Private Sub tabIRRFAliq1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFAliq1TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFDed1TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Band one's deduction hands over to band two's income.
    ''' </summary>
    Private Sub tabIRRFDed1TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFDed1TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFRenda2TextBox.Focus()
        End If
    End Sub
    Private Sub tabIRRFRenda2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFRenda2TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFAliq2TextBox.Focus()
        End If
    End Sub
    Private Sub tabIRRFAliq2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFAliq2TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFDed2TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Band two's deduction opens band three.
    ''' </summary>
    Private Sub tabIRRFDed2TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFDed2TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFRenda3TextBox.Focus()
        End If
    End Sub
    Private Sub tabIRRFRenda3TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFRenda3TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFAliq3TextBox.Focus()
        End If
    End Sub
    Private Sub tabIRRFAliq3TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFAliq3TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFDed3TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Band three's deduction opens band four.
    ''' </summary>
    Private Sub tabIRRFDed3TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFDed3TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFRenda4TextBox.Focus()
        End If
    End Sub
    Private Sub tabIRRFRenda4TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFRenda4TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFAliq4TextBox.Focus()
        End If
    End Sub
    Private Sub tabIRRFAliq4TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFAliq4TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tabIRRFDed4TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After the last tabIRRF deduction, the path moves to the single-value fields tetoIsencao,
    ''' descAcima65, valorMinimo and deducaoDependente.
    ''' </summary>
    Private Sub tabIRRFDed4TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabIRRFDed4TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            tetoIsencaoTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' tetoIsencao leads to descAcima65.
    ''' </summary>
    Private Sub tetoIsencaoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tetoIsencaoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            descAcima65TextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' descAcima65 leads to valorMinimo.
    ''' </summary>
    Private Sub descAcima65TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles descAcima65TextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            valorMinimoTextBox.Focus()
        End If
    End Sub
    ''' <summary>
    ''' deducaoDependenteTextBox is the last field this path reaches.
    ''' </summary>
    Private Sub valorMinimoTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles valorMinimoTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            deducaoDependenteTextBox.Focus()
        End If
    End Sub

    '------------
    ' Validating
    '------------
    Private Sub tabPrevRenda1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevRenda1TextBox.Validating
        ' Blank or non-numeric text becomes zero first because FormatNumber has to convert its text
        ' to a number, and such text cannot be converted. Without this step, leaving such a field
        ' would throw.
        If Not IsNumeric(tabPrevRenda1TextBox.Text) Then
            ' Assigning the Integer 0 to Text converts it to the string "0", so the next line
            ' always receives text that can be converted.
            tabPrevRenda1TextBox.Text = 0
        End If
        ' FormatNumber rounds to two decimal places and takes the decimal and group separators
        ' from the regional settings. With en-US settings, 1234.567 becomes 1,234.57 and a cleared
        ' field becomes 0.00. The grouped result still passes IsNumeric, so leaving the field
        ' again keeps the same value.
        tabPrevRenda1TextBox.Text = FormatNumber(tabPrevRenda1TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' None of these handlers set e.Cancel, so they never hold focus in a field; bad input is
    ''' replaced with zero rather than rejected.
    ''' </summary>
    Private Sub tabPrevAliq1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevAliq1TextBox.Validating
        If Not IsNumeric(tabPrevAliq1TextBox.Text) Then
            tabPrevAliq1TextBox.Text = 0
        End If
        ' A rate is formatted like a money amount; for example, 8 becomes 8.00 with en-US
        ' settings.
        tabPrevAliq1TextBox.Text = FormatNumber(tabPrevAliq1TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' A deduction such as 189.59 keeps its digits, and grouping appears only from 1,000 upward, as
    ''' in 1,000.00.
    ''' </summary>
    Private Sub tabPrevDed1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevDed1TextBox.Validating
        If Not IsNumeric(tabPrevDed1TextBox.Text) Then
            tabPrevDed1TextBox.Text = 0
        End If
        tabPrevDed1TextBox.Text = FormatNumber(tabPrevDed1TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band two repeats band one's handling exactly, so changing the rule means editing every
    ''' handler one by one.
    ''' </summary>
    Private Sub tabPrevRenda2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevRenda2TextBox.Validating
        If Not IsNumeric(tabPrevRenda2TextBox.Text) Then
            tabPrevRenda2TextBox.Text = 0
        End If
        tabPrevRenda2TextBox.Text = FormatNumber(tabPrevRenda2TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' The band-two rate is handled the same way; text with letters, such as 7a, becomes 0.00.
    ''' </summary>
    Private Sub tabPrevAliq2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevAliq2TextBox.Validating
        If Not IsNumeric(tabPrevAliq2TextBox.Text) Then
            tabPrevAliq2TextBox.Text = 0
        End If
        tabPrevAliq2TextBox.Text = FormatNumber(tabPrevAliq2TextBox.Text, 2)
    End Sub
    Private Sub tabPrevDed2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevDed2TextBox.Validating
        If Not IsNumeric(tabPrevDed2TextBox.Text) Then
            tabPrevDed2TextBox.Text = 0
        End If
        tabPrevDed2TextBox.Text = FormatNumber(tabPrevDed2TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band three applies the same zero-then-format rule to its income field.
    ''' </summary>
    Private Sub tabPrevRenda3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevRenda3TextBox.Validating
        If Not IsNumeric(tabPrevRenda3TextBox.Text) Then
            tabPrevRenda3TextBox.Text = 0
        End If
        tabPrevRenda3TextBox.Text = FormatNumber(tabPrevRenda3TextBox.Text, 2)
    End Sub
    Private Sub tabPrevAliq3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevAliq3TextBox.Validating
        If Not IsNumeric(tabPrevAliq3TextBox.Text) Then
            tabPrevAliq3TextBox.Text = 0
        End If
        tabPrevAliq3TextBox.Text = FormatNumber(tabPrevAliq3TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band three's deduction is normalised like every other tabPrev field.
    ''' </summary>
    Private Sub tabPrevDed3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevDed3TextBox.Validating
        If Not IsNumeric(tabPrevDed3TextBox.Text) Then
            tabPrevDed3TextBox.Text = 0
        End If
        tabPrevDed3TextBox.Text = FormatNumber(tabPrevDed3TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band four's income is handled the same way as the lower bands.
    ''' </summary>
    Private Sub tabPrevRenda4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevRenda4TextBox.Validating
        If Not IsNumeric(tabPrevRenda4TextBox.Text) Then
            tabPrevRenda4TextBox.Text = 0
        End If
        tabPrevRenda4TextBox.Text = FormatNumber(tabPrevRenda4TextBox.Text, 2)
    End Sub
    Private Sub tabPrevAliq4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevAliq4TextBox.Validating
        If Not IsNumeric(tabPrevAliq4TextBox.Text) Then
            tabPrevAliq4TextBox.Text = 0
        End If
        tabPrevAliq4TextBox.Text = FormatNumber(tabPrevAliq4TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' The last tabPrev field is also formatted when focus leaves it, which happens as Enter moves
    ''' on to salFamRenda1INSSTextBox.
    ''' </summary>
    Private Sub tabPrevDed4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabPrevDed4TextBox.Validating
        If Not IsNumeric(tabPrevDed4TextBox.Text) Then
            tabPrevDed4TextBox.Text = 0
        End If
        tabPrevDed4TextBox.Text = FormatNumber(tabPrevDed4TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' The salFam INSS and RPPS fields use the same zero-then-format rule, so a cleared amount
    ''' shows 0.00 rather than staying blank.
    ''' </summary>
    Private Sub salFamRenda1INSSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamRenda1INSSTextBox.Validating
        If Not IsNumeric(salFamRenda1INSSTextBox.Text) Then
            salFamRenda1INSSTextBox.Text = 0
        End If
        salFamRenda1INSSTextBox.Text = FormatNumber(salFamRenda1INSSTextBox.Text, 2)
    End Sub
    Private Sub salFamValor1INSSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamValor1INSSTextBox.Validating
        If Not IsNumeric(salFamValor1INSSTextBox.Text) Then
            salFamValor1INSSTextBox.Text = 0
        End If
        salFamValor1INSSTextBox.Text = FormatNumber(salFamValor1INSSTextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' The second INSS Renda is formatted when Enter moves focus on to salFamValor2INSSTextBox.
    ''' </summary>
    Private Sub salFamRenda2INSSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamRenda2INSSTextBox.Validating
        If Not IsNumeric(salFamRenda2INSSTextBox.Text) Then
            salFamRenda2INSSTextBox.Text = 0
        End If
        salFamRenda2INSSTextBox.Text = FormatNumber(salFamRenda2INSSTextBox.Text, 2)
    End Sub
    Private Sub salFamValor2INSSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamValor2INSSTextBox.Validating
        If Not IsNumeric(salFamValor2INSSTextBox.Text) Then
            salFamValor2INSSTextBox.Text = 0
        End If
        salFamValor2INSSTextBox.Text = FormatNumber(salFamValor2INSSTextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' The RPPS rows are normalised in exactly the same way as the INSS rows.
    ''' </summary>
    Private Sub salFamRenda1RPPSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamRenda1RPPSTextBox.Validating
        If Not IsNumeric(salFamRenda1RPPSTextBox.Text) Then
            salFamRenda1RPPSTextBox.Text = 0
        End If
        salFamRenda1RPPSTextBox.Text = FormatNumber(salFamRenda1RPPSTextBox.Text, 2)
    End Sub
    Private Sub salFamValor1RPPSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamValor1RPPSTextBox.Validating
        If Not IsNumeric(salFamValor1RPPSTextBox.Text) Then
            salFamValor1RPPSTextBox.Text = 0
        End If
        salFamValor1RPPSTextBox.Text = FormatNumber(salFamValor1RPPSTextBox.Text, 2)
    End Sub
    Private Sub salFamRenda2RPPSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamRenda2RPPSTextBox.Validating
        If Not IsNumeric(salFamRenda2RPPSTextBox.Text) Then
            salFamRenda2RPPSTextBox.Text = 0
        End If
        salFamRenda2RPPSTextBox.Text = FormatNumber(salFamRenda2RPPSTextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Leaving the last RPPS Valor by Enter formats it before tetoFMSSTextBox receives focus.
    ''' </summary>
    Private Sub salFamValor2RPPSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles salFamValor2RPPSTextBox.Validating
        If Not IsNumeric(salFamValor2RPPSTextBox.Text) Then
            salFamValor2RPPSTextBox.Text = 0
        End If
        salFamValor2RPPSTextBox.Text = FormatNumber(salFamValor2RPPSTextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' tetoFMSSTextBox is formatted when it loses focus, for example when Enter moves the cursor to
    ''' RPPSAcimaTetoCheckBox.
    ''' </summary>
    Private Sub tetoFMSSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tetoFMSSTextBox.Validating
        If Not IsNumeric(tetoFMSSTextBox.Text) Then
            tetoFMSSTextBox.Text = 0
        End If
        tetoFMSSTextBox.Text = FormatNumber(tetoFMSSTextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' percFMSSTextBox is reached by Enter from tetoINSSCheckBox and gets the same two-decimal
    ''' formatting; for example, 11 becomes 11.00.
    ''' </summary>
    Private Sub percFMSSTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles percFMSSTextBox.Validating
        If Not IsNumeric(percFMSSTextBox.Text) Then
            percFMSSTextBox.Text = 0
        End If
        percFMSSTextBox.Text = FormatNumber(percFMSSTextBox.Text, 2)
    End Sub


    ''' <summary>
    ''' Income-tax fields follow the same rule as the pension fields: blank or non-numeric text
    ''' becomes zero before formatting, because formatting it would throw.
    ''' </summary>
    Private Sub tabIRRFRenda1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFRenda1TextBox.Validating
        If Not IsNumeric(tabIRRFRenda1TextBox.Text) Then
            tabIRRFRenda1TextBox.Text = 0
        End If

        ' The same two-decimal formatting applies here; in a culture that uses a comma as the
        ' decimal separator, 2259,2 becomes 2.259,20.
        tabIRRFRenda1TextBox.Text = FormatNumber(tabIRRFRenda1TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Rates in the tabIRRF table are stored as formatted text like the amounts, so a rate of 7,5
    ''' typed under such a culture shows 7,50.
    ''' </summary>
    Private Sub tabIRRFAliq1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFAliq1TextBox.Validating
        If Not IsNumeric(tabIRRFAliq1TextBox.Text) Then
            tabIRRFAliq1TextBox.Text = 0
        End If
        tabIRRFAliq1TextBox.Text = FormatNumber(tabIRRFAliq1TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band one's deduction is formatted when Enter moves the cursor on to band two's income.
    ''' </summary>
    Private Sub tabIRRFDed1TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFDed1TextBox.Validating
        If Not IsNumeric(tabIRRFDed1TextBox.Text) Then
            tabIRRFDed1TextBox.Text = 0
        End If
        tabIRRFDed1TextBox.Text = FormatNumber(tabIRRFDed1TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band two's fields follow the same rule, one handler per text box.
    ''' </summary>
    Private Sub tabIRRFRenda2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFRenda2TextBox.Validating
        If Not IsNumeric(tabIRRFRenda2TextBox.Text) Then
            tabIRRFRenda2TextBox.Text = 0
        End If
        tabIRRFRenda2TextBox.Text = FormatNumber(tabIRRFRenda2TextBox.Text, 2)
    End Sub
    Private Sub tabIRRFAliq2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFAliq2TextBox.Validating
        If Not IsNumeric(tabIRRFAliq2TextBox.Text) Then
            tabIRRFAliq2TextBox.Text = 0
        End If
        tabIRRFAliq2TextBox.Text = FormatNumber(tabIRRFAliq2TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' A band-two deduction left empty becomes 0.00 instead of empty text.
    ''' </summary>
    Private Sub tabIRRFDed2TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFDed2TextBox.Validating
        If Not IsNumeric(tabIRRFDed2TextBox.Text) Then
            tabIRRFDed2TextBox.Text = 0
        End If
        tabIRRFDed2TextBox.Text = FormatNumber(tabIRRFDed2TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band three's income is normalised like the others.
    ''' </summary>
    Private Sub tabIRRFRenda3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFRenda3TextBox.Validating
        If Not IsNumeric(tabIRRFRenda3TextBox.Text) Then
            tabIRRFRenda3TextBox.Text = 0
        End If
        tabIRRFRenda3TextBox.Text = FormatNumber(tabIRRFRenda3TextBox.Text, 2)
    End Sub
    Private Sub tabIRRFAliq3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFAliq3TextBox.Validating
        If Not IsNumeric(tabIRRFAliq3TextBox.Text) Then
            tabIRRFAliq3TextBox.Text = 0
        End If
        tabIRRFAliq3TextBox.Text = FormatNumber(tabIRRFAliq3TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band three's deduction is formatted when focus moves on to band four's income.
    ''' </summary>
    Private Sub tabIRRFDed3TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFDed3TextBox.Validating
        If Not IsNumeric(tabIRRFDed3TextBox.Text) Then
            tabIRRFDed3TextBox.Text = 0
        End If
        tabIRRFDed3TextBox.Text = FormatNumber(tabIRRFDed3TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' Band four's income follows the same zero-then-format rule.
    ''' </summary>
    Private Sub tabIRRFRenda4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFRenda4TextBox.Validating
        If Not IsNumeric(tabIRRFRenda4TextBox.Text) Then
            tabIRRFRenda4TextBox.Text = 0
        End If
        tabIRRFRenda4TextBox.Text = FormatNumber(tabIRRFRenda4TextBox.Text, 2)
    End Sub
    ''' <summary>
    ''' A negative value such as -5 passes IsNumeric and is kept, shown as -5.00 with en-US
    ''' settings; only non-numeric text is replaced.
    ''' </summary>
    Private Sub tabIRRFAliq4TextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tabIRRFAliq4TextBox.Validating
        If Not IsNumeric(tabIRRFAliq4TextBox.Text) Then
            tabIRRFAliq4TextBox.Text = 0
        End If
        tabIRRFAliq4TextBox.Text = FormatNumber(tabIRRFAliq4TextBox.Text, 2)
    End Sub

#End Region

End Class
